<%@ Page Title="无标题页" Language="vb" Inherits="Tordevik.Web.Manage.Survey.surveyitemlist"
    MasterPageFile="../list.master" %>

<asp:Content ID="Content1" ContentPlaceHolderID="navigator" runat="server">
    <div id="m_position">
        首页 &gt; <a href="surveylist.aspx">问卷调查管理</a> &gt;
        <asp:Literal ID="LiteralSurveyName" runat="server"></asp:Literal>&gt; 问题管理</div>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="menu" runat="server">
   <input type="checkbox" id="checkAll"  onclick="checkFan(this);"/><label for="checkAll">全选</label>┊<asp:HyperLink
        ID="AddSurveyItem" runat="server" Text="新增问题"></asp:HyperLink>
    ┊<asp:LinkButton ID="btnDel" onclick="btnDel_Click" runat="server">删除问题</asp:LinkButton>
</asp:Content>
<asp:Content ID="Content3" ContentPlaceHolderID="contentlist" runat="server">
    <Tordevik:GridView ID="gvSurveyItemList"   runat="server" Width="100%" 
    AutoGenerateColumns="False" DataKeyNames="QuestionId" 
    CssClass="tab" onrowcommand="gvSurveyItemList_RowCommand" 
        onrowdatabound="gvSurveyItemList_RowDataBound"  >
    <Columns>
       <asp:TemplateField ItemStyle-HorizontalAlign="Center" 
                ItemStyle-Width="30px" HeaderText="选择" 
                   HeaderStyle-CssClass="head" HeaderStyle-HorizontalAlign="Center" >
                <ItemTemplate>
                    <asp:CheckBox ID="CheckBox1" runat="server" />
                </ItemTemplate>
            </asp:TemplateField>
        <asp:TemplateField   HeaderText="问题名称" 
                 HeaderStyle-HorizontalAlign="Center" HeaderStyle-CssClass="head" >
                <ItemTemplate>
                    <asp:Label ID="lblName" CssClass="ContextMenuLabel" Text='' runat="server"></asp:Label>
                    <asp:Panel ID="Panel1" runat="server">
                        <ajax:DropDownExtender ID="DDE" runat="server" TargetControlID="lblName" DropDownControlID="DropPanel" />
                        <asp:Panel ID="DropPanel" runat="server" CssClass="ContextMenuPanel" Style="display: none;
                            text-align: left; visibility: hidden;">
                            <asp:HyperLink ID="HyperLinkViewItem" CssClass="ContextMenuItem"  Text="查看选项" runat="server"></asp:HyperLink>
                        </asp:Panel>
                    </asp:Panel>
                </ItemTemplate>
            </asp:TemplateField>
        <asp:TemplateField   ItemStyle-HorizontalAlign="Center" 
                ItemStyle-Width="100px" HeaderText="问题类型" 
                 HeaderStyle-HorizontalAlign="Center" HeaderStyle-CssClass="head" >
                <ItemTemplate>
                    <asp:Label ID="lblQuestionType" runat="server" Text=''></asp:Label>             
                </ItemTemplate>
            </asp:TemplateField>    
            <asp:BoundField DataField="ShowOrder" HeaderText="排序序号" 
                 ItemStyle-HorizontalAlign="Center" HeaderStyle-CssClass="head" 
                 HeaderStyle-Width="60px">
                 
            </asp:BoundField>
            <asp:TemplateField HeaderText="操作" ItemStyle-HorizontalAlign="Center" 
                 HeaderStyle-CssClass="head" HeaderStyle-HorizontalAlign="Center" 
                ItemStyle-CssClass="" ItemStyle-Width="180px">
                <ItemTemplate>
                    <asp:LinkButton ID="LinkEdit" runat="server" CommandName="EditItem">修改</asp:LinkButton>
                    <asp:LinkButton ID="LinkDelete" 
                        OnClientClick="return window.confirm('确定要删除该问卷调查选项吗');" runat="server" 
                        CommandName="DeleteItem">删除</asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
    </Columns>      
</Tordevik:GridView>
</asp:Content>

<asp:Content ID="Content4" ContentPlaceHolderID="pages" runat="server">

 
    <script language="javascript" type="text/javascript">
function checkFan(obj) {
     
    var table = $get("<%=gvSurveyItemList.ClientID %>");
    $(table).find("input[type='checkbox']").each(function() {
         
        $(this).attr("checked", $(obj).attr("checked"));
    });
            
}
    
             
    </script>

</asp:Content>
