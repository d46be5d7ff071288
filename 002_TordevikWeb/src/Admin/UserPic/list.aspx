<%@ Page MasterPageFile="../list.master" Title="无标题页" Language="vb" AutoEventWireup="false" Inherits="Tordevik.Web.Manage.UserPic.list"
    %>

<asp:Content ID="Content1" ContentPlaceHolderid="navigator" Runat="Server">
    <div id="m_position">
        首页 &gt; 用户头像管理</div>
</asp:Content>
<asp:Content ID="Content3" ContentPlaceHolderid="menu" Runat="Server">
    <a id="AddPic" runat="server" href="addpic.aspx">添加用户头像</a> ┊<asp:LinkButton ID="btnDel" runat="server"
        OnClientClick="return confirm('确定要删除选定的记录吗？')" OnClick="btnDel_Click">删除用户头像</asp:LinkButton></asp:Content>
<asp:Content ID="Content4" ContentPlaceHolderid="contentlist" Runat="Server">
    <Control:GridView ID="picList" runat="server" AutoGenerateColumns="False" 
        CssClass="tab" Width="100%" OnRowCommand="picList_RowCommand" OnRowDataBound="picList_RowDataBound">
        <Columns>
            <asp:TemplateField HeaderText="全选<input type='checkbox' onclick='checkAll(this);'">
                <ItemTemplate>
                    <asp:CheckBox ID="CheckBox1" runat="server" />
                </ItemTemplate>
                <ItemStyle HorizontalAlign="Center" Width="80px" />
                <HeaderStyle HorizontalAlign="Center" CssClass="head" />
            </asp:TemplateField>
            <asp:TemplateField HeaderText="头像链接">
                <ItemTemplate>
                    <%# Eval("url")%>
                </ItemTemplate>
                <ItemStyle HorizontalAlign="Left" />
                <HeaderStyle HorizontalAlign="Center" CssClass="head" />
            </asp:TemplateField>
            <asp:BoundField DataField="order" HeaderText="排列顺序">
                <ItemStyle HorizontalAlign="Center" Width="80px" />
                <HeaderStyle CssClass="head" />
            </asp:BoundField>
            <asp:TemplateField HeaderText="操作">
                <ItemTemplate>
                    <asp:LinkButton ID="LinkEdit" runat="server" CommandName="EditItem">修改</asp:LinkButton>
                    <asp:LinkButton ID="LinkDelete" OnClientClick="return window.confirm('您将要删除该头像');" runat="server" CommandName="DeleteItem">删除</asp:LinkButton>
                </ItemTemplate>
                <HeaderStyle HorizontalAlign="Center" CssClass="head" />
                <ItemStyle CssClass="" HorizontalAlign="Center" Width="80px" />
            </asp:TemplateField>
        </Columns>
    </Control:GridView>
</asp:Content>
<asp:Content ID="Content5" ContentPlaceHolderid="pages" Runat="server">
    <div style="text-align: left">

        <script language="javascript" type="text/javascript">
            function checkAll(obj) {
                var table = $get("<%=picList.ClientID %>");
                var checkboxes = table.getElementsByTagName("INPUT");
                var checked = false;
                var count = checkboxes.length;
                if (obj.checked) checked = true;
                for (var i = 0; i < count; i++) {
                    if (checkboxes[i] && checked && checkboxes[i] != obj && checkboxes[0].type == "checkbox") {
                        checkboxes[i].checked = true;
                    }
                    else {
                        checkboxes[i].checked = false;
                    }
                }
            }
        </script>

    </div>
</asp:Content>
