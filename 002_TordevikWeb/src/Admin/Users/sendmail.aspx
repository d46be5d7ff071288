<%@ Page Language="VB" MasterPageFile="../form.master" Title="无标题页" Inherits="Tordevik.Web.Manage.Users.sendmail" %>

<asp:Content ID="Content1" ContentPlaceHolderID="navigator" runat="server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="content" runat="server">

<div class="m_form">
        <table width="100%" border="0" cellpadding="0" cellspacing="0" class="tab1">
            <tr>
                <td colspan="2">
                    <asp:Literal ID="literalTitle" runat="server"></asp:Literal>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                  发送至
                </td>
                <td>
                    <asp:Literal ID="literalSendToEmail" runat="server"></asp:Literal>
                </td>
            </tr>
              <tr>
                <td class="textright" style="width: 100px">
                  主题
                </td>
                <td>
                    <Tordevik:TextBox ID="txtSubject" runat="server" Width="500px"></Tordevik:TextBox>
                </td>
            </tr>
            <tr>
            <td class="textright" style="width: 100px">内容</td>
            <td>
            <Tordevik:TextBox ID="txtContent" runat="server" TextMode="MultiLine" Height="150px" Width="600px"></Tordevik:TextBox></td>
            </tr>
        </table>
        <div class="submitWrap">
            <Tordevik:Button ID="btnSend" runat="server" EnableClientValidate="True" Text="发 送" OnClick="btnSend_Click"/>
            <Tordevik:Button ID="btnBack" runat="server" EnableClientValidate="False" Text="返 回" OnClick="btnBack_Click" />
        </div>
    </div>

</asp:Content>
