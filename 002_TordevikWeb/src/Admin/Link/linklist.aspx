<%@ Page Language="VB" MasterPageFile="../list.master" Inherits="Tordevik.Web.Manage.FriendLink.linklist" Title="链接列表" %>

<asp:Content ID="Content1" ContentPlaceHolderID="contentlist" runat="server">
    <asp:GridView ID="LinkGrid" runat="server" AutoGenerateColumns="False" DataKeyNames="LinkId" CssClass="tab" Width="100%">
        <Columns>
            <asp:BoundField DataField="SiteName" HeaderText="网站名称" />
            <asp:BoundField DataField="SiteUrl" HeaderText="网站地址" />
            <asp:BoundField DataField="ShowOrder" HeaderText="显示顺序" />
            <asp:HyperLinkField Text="修改" DataNavigateUrlFields="LinkId" DataNavigateUrlFormatString="linkedit.aspx?linkid={0}" HeaderText="操作" />
            <asp:ButtonField Text="删除" CommandName="DelItem" />
        </Columns>
    </asp:GridView>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="pages" runat="server">
    <Tordevik:AspNetPager ID="LinkPage" runat="server" UrlPaging="true" />
</asp:Content>
