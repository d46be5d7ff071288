<%@ Page MasterPageFile="../form.master" Title="无标题页" Language="VB" AutoEventWireup="false"
    Inherits="Tordevik.Web.Manage.UserPic.addpic" %>

<asp:Content ID="Content1" ContentPlaceHolderid="navigator" Runat="Server">
    <div id="m_position">
        首页 &gt; <a href="list.aspx">用户头像管理</a> &gt; 新增用户头像
    </div>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderId="content" runat="Server">
        <tr>
            <td class="textright" style="width: 100px">
                    头像链接
                </td>
                <td>
                    <Control:TextBox id="txtUrl" runat="server" />
                </td>
                <td>
                    <div id="txtUrlTip" runat="server">
                    </div>
                    
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    排序顺序
                </td>
                <td>
                    <asp:TextBox id="txtOrder" runat="server" />
                </td>
                <td>
                    <div id="txtOrderTip" runat="server">
                    </div>
                    <Control:ValidatorContainer ID="ValidatorContainer2" runat="server" 
                        ContainerId="summary1" Description="排序顺序值越大越靠后" ControlToValidate="txtOrder">
                        <Validators>
                            <Control:InputNumberClientValidator ErrorMessage="排序顺序应为数字。" />
                        </Validators>
                    </Control:ValidatorContainer>
                </td>
            </tr>          
            <tr>
                <td colspan="3" align="center">
                    <Control:Button ID="btnOk" runat="server" EnableClientValidate="true" Text="提 交" OnClick="btnOk_Click" />
                   &nbsp;
                    <Control:Button ID="btnBack" runat="server" Text="返 回"  OnClick="btnBack_Click" />
                </td>
            </tr>
        </table>
    </div>
    <Control:ValidatorSummary ID="summary1" runat="server" />
</asp:Content>
