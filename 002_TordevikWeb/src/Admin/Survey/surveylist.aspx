<%@ Page Title="无标题页" Language="VB" MasterPageFile="../list.master" AutoEventWireup="false" Inherits="Tordevik.Web.Manage.Survey.surveylist" Codebehind="surveylist.aspx.vb" %>
<asp:Content ID="Content1" ContentPlaceHolderID="navigator" runat="server">
    <div id="m_position">
        首页 &gt; 问卷调查管理</div>
</asp:Content>
<asp:Content ID="Content3" ContentPlaceHolderID="menu" runat="server">
     <input type="checkbox" id="checkAll"  onclick="checkFan(this);"/><label for="checkAll">全选</label>┊<asp:HyperLink ID="AddGeneralSurvey" runat="server">新增问卷调查</asp:HyperLink>┊<asp:LinkButton 
        ID="btnDel" runat="server" onclick="btnDel_Click" OnClientClick="return confirm('确定要删除选中的调查吗')">删除问卷调查</asp:LinkButton>
</asp:Content>
<asp:Content ID="Content4" ContentPlaceHolderID="contentlist" runat="server">
    <tordevik:GridView ID="gvSurveyList" runat="server" OnRowCommand="gvSurveyList_RowCommand" 
        OnRowDataBound="gvSurveyList_RowDataBound" AutoGenerateColumns="False" 
        DataKeyNames="SurveyId" CssClass="tab" Width="100%">
        <Columns>
            <asp:TemplateField HeaderText="选择">
                <ItemTemplate>
                    <asp:CheckBox ID="CheckBox1" runat="server" />
                </ItemTemplate>
                <ItemStyle Width="30px" HorizontalAlign="Center"></ItemStyle>
                <HeaderStyle HorizontalAlign="Center" CssClass="head" />
            </asp:TemplateField>
            <asp:TemplateField HeaderText="调查名称">
                <ItemTemplate>
                    <asp:Label ID="labelSurveryName" runat="server" CssClass="ContextMenuLabel"></asp:Label>
                    <AjaxControlToolkit:DropDownExtender ID="DDE" runat="server" 
                        TargetControlID="labelSurveryName" DropDownControlID="DropPanel" />
                    <asp:Panel ID="DropPanel" CssClass="ContextMenuPanel" runat="server" 
                        Style="display: none;
                        text-align: left; visibility: hidden;">
                        <asp:LinkButton ID="linkView" CommandName="ViewItem" runat="server" 
                            class="ContextMenuItem">问题管理</asp:LinkButton>
                        <a href="javascript:calledCode('<%# Eval("SurveyID")%>')" class="ContextMenuItem">
                            调用代码</a>
                        <asp:LinkButton ID="linkViewData" runat="server" CommandName="ViewAnswers" 
                            class="ContextMenuItem">查看答卷</asp:LinkButton>
                        <asp:LinkButton ID="linkViewStat" runat="server" CommandName="ViewStat" 
                            class="ContextMenuItem">统计管理</asp:LinkButton>
                    </asp:Panel>
                </ItemTemplate>
                <ItemStyle HorizontalAlign="Left"></ItemStyle>
                <HeaderStyle HorizontalAlign="Center" CssClass="head" />
            </asp:TemplateField>
            <asp:BoundField HeaderStyle-CssClass="head" DataField="BeginTime" 
                DataFormatString="{0:yyyy-MM-dd HH:mm} " HeaderText="开始时间">
                <ItemStyle Width="120px"></ItemStyle>
            </asp:BoundField>
            <asp:BoundField HeaderStyle-CssClass="head" DataField="EndTime" 
                DataFormatString="{0:yyyy-MM-dd HH:mm} " HeaderText="结束时间">
                <ItemStyle Width="120px"></ItemStyle>
            </asp:BoundField>
            <asp:TemplateField HeaderText="发布">
                <ItemTemplate>
                    <asp:Literal ID="LiteralIsEnable" runat="server"></asp:Literal>
                </ItemTemplate>
                <HeaderStyle HorizontalAlign="Center" CssClass="head" />
                <ItemStyle CssClass="" HorizontalAlign="Center" Width="30px" />
            </asp:TemplateField>
            <asp:TemplateField HeaderText="操作">
                <ItemTemplate>
                    <asp:LinkButton ID="LinkEdit" CommandName="EditItem" runat="server">修改</asp:LinkButton>
                    <asp:LinkButton ID="LinkDelete" CommandName="DeleteItem" runat="server" OnClientClick="return window.confirm('确定要该问卷调查吗');">删除</asp:LinkButton>
                </ItemTemplate>
                <HeaderStyle HorizontalAlign="Center" CssClass="head" />
                <ItemStyle CssClass="" HorizontalAlign="Center" Width="80px" />
            </asp:TemplateField>
        </Columns>
    </tordevik:GridView>
</asp:Content>
<asp:Content ID="Content5" ContentPlaceHolderID="pages" runat="server">

    <script language="javascript" type="text/javascript">
        function checkFan(obj) {
            var table = $get("<%= gvSurveyList.ClientID %>");
            var check = obj.checked;
            for (var i = 1; i < table.rows.length; i++) {
                table.rows[i].cells[0].firstChild.checked = check;
            }
        }
    </script>

</asp:Content>
