<%@ Page Title="无标题页" MasterPageFile="../list.master" Language="VB" AutoEventWireup="true"
    Inherits="Tordevik.Web.Manage.PersonalizedForm.itemlist" %>

<asp:Content ContentPlaceHolderID="navigator" runat="server">
首页 &gt; <a href="schemalist.aspx">自定义表单管理</a>  &gt; 
        字段管理 &gt; <span ID="showSchemaName" runat="server"></span>
</asp:Content>
<asp:Content ContentPlaceHolderID="seahchbox" runat="server">
    <div class="m_contentSearch">
        <div class="subject">
            <a href="#" class="searchBtnFoldUp"></a>
        </div>
        <div class="content">
            字段名称：<asp:TextBox ID="txtSearch" runat="server"></asp:TextBox>
            <asp:Button ID="btnSearch" runat="server" Text="搜 索" OnClick="btnSearch_Click" />
        </div>
    </div>
</asp:Content>
<asp:Content ContentPlaceHolderID="menu" runat="server">
    <input type="checkbox" id="checkAll"  onclick="checkFan(this);"/><label for="checkAll">全选</label> ┊
    <a href="#" id="linkItemAdd" runat="server">新增字段</a>
     ┊ 
    <asp:LinkButton ID="btnDelClass" runat="server" OnClientClick="return window.confirm('确定要删除所选中的字段吗？')" OnClick="btnDelClass_Click">删除字段</asp:LinkButton>
</asp:Content>
<asp:Content ID="Content4" ContentPlaceHolderID="contentlist" runat="server">

    <script language="javascript" type="text/javascript">
        function checkFan(obj) {
            var table = $get("<%=PersonalizedFormItemGrid.ClientID %>");
            if (table == null) return;
            $(table).find("input[type='checkbox']").each(function() {

                $(this).attr("checked", $(obj).attr("checked"));
            });
        }
    </script>

    <asp:GridView ID="PersonalizedFormItemGrid" runat="server" AutoGenerateColumns="False"
        CssClass="tab" Width="100%" DataKeyNames="FieldName" OnRowDataBound="menuOperation_RowDataBound"
        OnRowCommand="ShortcutGrid_RowCommand" OnRowCreated="ShortcutGrid_RowCreated">
        <Columns>
            <asp:TemplateField HeaderText="选择">
                <ItemTemplate>
                    <asp:CheckBox ID="CheckBox1" runat="server" />
                </ItemTemplate>
                <ItemStyle HorizontalAlign="Center" Width="30px" />
                <HeaderStyle HorizontalAlign="Center" Width="40px" CssClass="head" />
            </asp:TemplateField>
            <asp:TemplateField HeaderText="字段名称" HeaderStyle-CssClass="head">
                <ItemTemplate>
                    <asp:Label ID="labSchemaName" runat="server" CssClass="ContextMenuLabel" Text='<%#Eval("FieldName")%>'
                        Style="display: block;"></asp:Label>
                    <asp:DropDownExtender ID="DDE" runat="server" TargetControlID="labSchemaName" DropDownControlID="DropPanel">
                    </asp:DropDownExtender>
                    <asp:Panel ID="DropPanel" runat="server" CssClass="ContextMenuPanel" Style="display: none;
                        text-align: left; visibility: hidden;">
                        <a <%= If(checkItemManage, "" , "disabled='disabled'")%> class="ContextMenuItem" href="#" onclick="if('<%=checkItemManage%>' == 'True')window.location.href='itemedit.aspx?schemaId=<%= GetInt("schemaId", 0) %>&fieldName=<%#Eval("FieldName")%>&returnUrl=formlist.aspx'">
                        修改</a>
                        <asp:LinkButton ID="delBtn" CssClass="ContextMenuItem" runat="server" CommandName="deleteClass"
                            OnClientClick="return window.confirm('确定要删除所选中的表单吗？')">删除</asp:LinkButton>
                        </asp:Panel>
                </ItemTemplate>
                <HeaderStyle CssClass="head" Width="150px" />
                <ItemStyle Width="" />
            </asp:TemplateField>
            <asp:BoundField DataField="FieldLabel" HeaderText="显示名称" HeaderStyle-CssClass="head">
                <HeaderStyle HorizontalAlign="" />
                <ItemStyle HorizontalAlign="" />
            </asp:BoundField>
            <asp:BoundField DataField="Size" HeaderText="长度" HeaderStyle-CssClass="head">
                <HeaderStyle Width="50px" />
                <ItemStyle />
            </asp:BoundField>
            <asp:BoundField DataField="FieldType" HeaderText="类型" HeaderStyle-CssClass="head">
                <HeaderStyle Width="80px" />
                <ItemStyle />
            </asp:BoundField>
            <asp:BoundField DataField="DefaultValue" HeaderText="默认值" HeaderStyle-CssClass="head">
                <HeaderStyle Width="50px" />
                <ItemStyle />
            </asp:BoundField>
            <asp:TemplateField HeaderText="操作">
                <ItemTemplate>
                <asp:Panel ID="showOptionPanel" runat="server">
                    <a <%= If(checkItemManage, "" , "disabled='disabled'")%> href="#" onclick="if('<%=checkItemManage%>' == 'True')window.location.href='itemedit.aspx?schemaId=<%= GetInt("schemaId", 0) %>&fieldName=<%#Eval("FieldName")%>&returnUrl=formlist.aspx'">
                        修改</a>
                    <asp:LinkButton ID="btnDeltwo" runat="server"
                            CommandName="deleteClass" OnClientClick="return window.confirm('您确定要删除所选中的表单吗？')">删除</asp:LinkButton>
                    </asp:Panel>
                </ItemTemplate>
                <HeaderStyle HorizontalAlign="Center" Width="100px" CssClass="head" />
                <ItemStyle HorizontalAlign="Center" Width="" CssClass="" />
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
<asp:Content ID="Content5" ContentPlaceHolderID="pages" runat="server">
</asp:Content>
