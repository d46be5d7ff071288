<%@ Page language="vb" AutoEventWireup="false" Inherits="Tordevik.Web.Manage.PointCard.addcardtype" Codebehind="addcardtype.aspx.vb" MasterPageFile="../form.master" Title="无标题页" %>
<%@ Register TagPrefix="Tordevik" Namespace="Tordevik.Control" Assembly="Tordevik.Control" %>
<%@ Register TagPrefix="Tordevik" Namespace="Tordevik.Control.Validator" Assembly="Tordevik.Control" %>
<asp:Content ContentPlaceHolderID="navigator" runat="server">
    首页 &gt;<a href="cardlist.aspx">点卡管理</a> &gt; <a href="cardtypelist.aspx">点卡类型管理</a> &gt; 新增点卡类型
</asp:Content>
<asp:Content ContentPlaceHolderID="content" runat="server">
    <div id="sumSiteSetting">
            <table  class="Add" cellpadding="0" cellspacing="0">
            <tr>
                <td width="20%" class="textright">
                    类型名称： </td>
                <td>
                    <Tordevik:TextBox MaxLength="50" runat="server" id="txtName" />
                    <span class="c_red">
                        *
                    </span>
                    <span id="txtNameTip" runat="server">
                    </span>
                    <Tordevik:ValidatorContainer ID="ValidatorContainer1" runat="server" Nullable="false" ContainerId="sumSiteSetting" ControlToValidate="txtName"
                        Description="请填写类型名称。">
                        <Validators>
                            <Tordevik:InputStringClientValidator ErrorMessage="类型名称不能为空，中英文字符均可。"></Tordevik:InputStringClientValidator>
                        </Validators>
                    </Tordevik:ValidatorContainer>
                </td>
            </tr>
                        <tr>
                <td width="20%" class="textright">
                   说明：
                </td>
                <td>
                    <Tordevik:TextBox id="txtTips" runat="server" />
                    <span id="Div1" runat="server" class="msgNormal">
                    请填写类型说明。
                    </span>
                </td>
            </tr>
        </table>
        <div class="submitWrap">
            <Tordevik:Button runat="server" ID="btnSave" Text="提 交" EnableClientValidate="true" OnClick="btnSave_Click" />
            <Tordevik:Button runat="server" ID="btnBack" Text="返 回" EnableClientValidate="false"  OnClick="btnBack_Click"  />
        </div>
    </div>   
<Tordevik:ValidatorSummary runat="server" ID="sumSiteSetting" />
</asp:Content>
