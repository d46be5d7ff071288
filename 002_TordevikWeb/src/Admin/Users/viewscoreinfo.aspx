<%@ Page Language="VB" MasterPageFile="../form.master" AutoEventWireup="false" CodeBehind="viewscoreinfo.aspx.vb" Inherits="Tordevik.Web.Manage.viewscoreinfo" Title="无标题页" %>

<asp:Content ID="Content1" ContentPlaceHolderID="navigator" runat="server">
    <div id="m_position">
        首页 &gt;<a href="list.aspx">用户管理</a> &gt; 积分信息
    </div>
    <div class="m_insidemenu">
        <a id="b1" style="background-color: #B1E8D2; border: 1px solid #99B4C0;" href="viewbaseinfo.aspx?userId=<%=Me.GetInt("userId",0)%>">
            基本信息</a> <a id="b2" href="viewdetailinfo.aspx?userId=<%=Me.GetInt("userId",0)%>">详细信息</a>
        <a id="b3" href="viewcontactinfo.aspx?userId=<%=Me.GetInt("userId",0)%>">联系信息</a>
        <a id="A1" href="viewscoreinfo.aspx?userId=<%=Me.GetInt("userId",0)%>">积分信息</a>
    </div>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="content" runat="server">
    <div class="m_form">
        <table cellpadding="3" cellspacing="1" width="100%" border="0" class="tab1">
            <tr>
                <td class="textright" style="width:100px">
                    <asp:Literal ID="Literal1" runat="server"></asp:Literal>
                </td>
                <td>
                    <asp:Literal ID="LiteralScore1" runat="server"></asp:Literal>
                </td>
                <td class="textright" style="width:100px">
                    <asp:Literal ID="Literal2" runat="server"></asp:Literal>
                </td>
                <td>
                    <asp:Literal ID="LiteralScore2" runat="server"></asp:Literal>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    <asp:Literal ID="Literal3" runat="server"></asp:Literal>
                </td>
                <td>
                    <asp:Literal ID="LiteralScore3" runat="server"></asp:Literal>
                </td>
                <td class="textright" style="width: 100px">
                    <asp:Literal ID="Literal4" runat="server"></asp:Literal>
                </td>
                <td>
                    <asp:Literal ID="LiteralScore4" runat="server"></asp:Literal>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    <asp:Literal ID="Literal5" runat="server"></asp:Literal>
                </td>
                <td>
                   <asp:Literal ID="LiteralScore5" runat="server"></asp:Literal>
                </td>
                <td class="textright" style="width: 100px">
                    <asp:Literal ID="Literal6" runat="server"></asp:Literal>
                </td>
                <td>
                    <asp:Literal ID="LiteralScore6" runat="server"></asp:Literal>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    <asp:Literal ID="Literal7" runat="server"></asp:Literal>
                </td>
                <td>
                    <asp:Literal ID="LiteralScore7" runat="server"></asp:Literal>
                </td>
                <td class="textright" style="width: 100px">
                    <asp:Literal ID="Literal8" runat="server"></asp:Literal>
                </td>
                <td>
                    <asp:Literal ID="LiteralScore8" runat="server"></asp:Literal>
                </td>
            </tr>
            <tr>
                <td colspan="4" style="text-align: center;">
                    <asp:Button ID="bntBack" runat="server" Text="返 回" onclick="bntBack_Click" />
                </td>
            </tr>
        </table>
    </div>
</asp:Content>
