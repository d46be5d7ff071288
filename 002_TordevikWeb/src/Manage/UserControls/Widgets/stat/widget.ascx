<%@ Control Language="VB" AutoEventWireup="false" CodeFile="widget.ascx.vb" Inherits="Tordevik.Web.Manage.UserControls.Widgets.stat.widget" %>
<table cellpadding="0" cellspacing="0" width="100%" border="0" class="tab1">
    <tr>
        <td class="textright" style="width: 100px">
            会员数
        </td>
        <td>
            &nbsp;&nbsp;&nbsp;&nbsp;<asp:Literal ID="LiteralUserCount" runat="server"></asp:Literal>
        </td>
    </tr>
    <tr>
        <td class="textright" style="width: 100px">
            栏目数
        </td>
        <td>
            &nbsp;&nbsp;&nbsp;&nbsp;<asp:Literal ID="LiteralColumnCount" runat="server"></asp:Literal>
        </td>
    </tr>
    <tr>
    <tr>
        <td class="textright" style="width: 100px">
            专题数
        </td>
        <td>
            &nbsp;&nbsp;&nbsp;&nbsp;<asp:Literal ID="LiteralSpecialCount" runat="server"></asp:Literal>
        </td>
    </tr
    <tr>
        <td class="textright" style="width: 100px">
            文章数
        </td>
        <td>
            &nbsp;&nbsp;&nbsp;&nbsp;<asp:Literal ID="LiteralNewsCount" runat="server"></asp:Literal>
        </td>
    </tr>
        <td class="textright" style="width: 100px">
            评论数
        </td>
        <td>
            &nbsp;&nbsp;&nbsp;&nbsp;<asp:Literal ID="LiteralCommentCount" runat="server"></asp:Literal>
        </td>
    </tr>
</table>
