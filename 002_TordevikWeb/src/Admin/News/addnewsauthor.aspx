<%@ Page Language="vb" AutoEventWireup="true" MasterPageFile="../form.master" CodeBehind="addnewsauthor.aspx.vb"
    Inherits="Tordevik.Web.Manage.News.addnewsauthor" validateRequest="false" %>

<%@ Register Assembly="Tordevik.Web.UI" Namespace="Tordevik.Web.UI.Controls"
    TagPrefix="cc1" %>
<%@ Register Assembly="AspNetPager" Namespace="Wuqi.Webdiyer" TagPrefix="webdiyer" %>
<%@ Register Assembly="Tordevik.Web" Namespace="Tordevik.Web.UI.Controls" TagPrefix="cc2" %>
<asp:Content ID="PlaceHolder2" runat="server" ContentPlaceHolderID="navigator">
    首页 &gt;<a href="newsauthorlist.aspx">作者管理</a> &gt;
    新增作者
</asp:Content>
<asp:Content runat="server" ID="PlaceHolder3" ContentPlaceHolderID="content">
    <div class="settinContent" style="width:700px">
        <table>
            <tr>
                <td class="textright" style="width: 100px">
                    作者笔名：
                </td>
                <td>
                    <Tordevik:TextBox runat="server" id="txtAuthorName" MaxLength="50"/>
                    <span runat="server" id="txtAuthorNameTip"></span>
                    <Tordevik:ValidatorContainer runat="server" Nullable="false" ID="ValidatorContainer1"
                        Description="请填写作者笔名，既作者发表文章时显示的名称。" ControlToValidate="txtAuthorName" ContainerId="sumSiteSetting">
                        <Tordevik:InputStringClientValidator runat="server" ErrorMessage="作者笔名不能为空，长度在1-50个字符，中英文字符均可。"
                            LowerBound="1" UpperBound="50" />
                    </Tordevik:ValidatorContainer>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    作者用户名：
                </td>
                <td>
                    <Tordevik:TextBox runat="server" id="txtUserName" />
                    <span runat="server" id="txtUserNameTip"></span>
                    <Tordevik:ValidatorContainer runat="server" Nullable="true" ID="ValidatorContainer2"
                        Description="填写作者的用户名。" ControlToValidate="txtUserName" ContainerId="sumSiteSetting">
                        <Tordevik:AjaxClientValidator runat="server" ErrorMessage="用户名不存在。" Url="../service/user.asmx/CheckUsernameIsExists"
                            BeforeAjaxCall="beforeAjaxCall" />
                    </Tordevik:ValidatorContainer>

                    <script type="text/javascript">
                     
                    function beforeAjaxCall() {
                        var username=$("#<%=txtUserName.ClientID%>").val();
                        return "{xml:'" + username + "'}";
                       }
                   </script>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    网站：
                </td>
                <td>
                    <Tordevik:TextBox runat="server" id="txtSite" />
                   
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    真实姓名：
                </td>
                <td>
                    <Tordevik:TextBox runat="server" id="txtRealName" />
                    
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    联系电话：
                </td>
                <td>
                    <Tordevik:TextBox runat="server" id="txtTel" />
                   
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    手机：
                </td>
                <td>
                    <Tordevik:TextBox runat="server" id="txtMobile" />
                     
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    Email：
                </td>
                <td>
                    <Tordevik:TextBox runat="server" id="txtEmail" />
                    
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    QQ：
                </td>
                <td>
                    <Tordevik:TextBox runat="server" id="txtQQ" />
                    
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    MSN：
                </td>
                <td>
                    <Tordevik:TextBox runat="server" id="txtMSN" />
                     
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    备注：
                </td>
                <td>
                    <Tordevik:TextBox runat="server" id="txtRemark" />
                   
                </td>
            </tr>
        </table>
        <div class="submitWrap">
            <Tordevik:Button runat="server" id="btnSave" EnableClientValidate="true" text="提 交" OnClick="btnSave_Click"/>
            <Tordevik:Button runat="server" id="btnBack" EnableClientValidate="false" Text="返 回" OnClick="btnBack_Click"/>
        </div>
    </div>
    <Tordevik:ValidatorSummary runat="server" id="sumSiteSetting" />
</asp:Content>
