<%@ Page Title="" Language="VB" Inherits="Tordevik.Web.Manage.ebook.categoryedit"
    ValidateRequest="false" MasterPageFile="../form.master" %>

<%@ Register Src="~/admin/UserControls/foot.ascx" TagPrefix="uc1" TagName="foot" %>
<asp:Content ID="Content1" ContentPlaceHolderID="navigator" runat="server">
    首页 &gt; <a href="categorylist.aspx">
        书籍分类管理</a> &gt; 修改分类
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="content" runat="server">
    <div class="searchWrap submitForm">
        <div class="sortBarTit">
            <h3>
                修改分类
            </h3>
        </div>
        <table cellpadding="0" cellspacing="0" border="0">
            <tr>
                <td class="textright" style="width: 100px">
                    上级分类
                </td>
                <td>
                    <asp:Literal ID="LiteralParent" runat="server"></asp:Literal>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100">
                    分类名称
                </td>
                <td>
                    <asp:TextBox ID="TextBoxCategoryName" runat="server" Width="300"></asp:TextBox>
                    <span id="TextBoxCategoryNameTip" runat="server" />
                    <Tordevik:ValidatorContainer ID="ValidatorContainer1" runat="server" ContainerId="sumMenu"
                        Nullable="false" Width="150" Description="分类名称不能为空。" ControlToValidate="TextBoxCategoryName">
                        <Validators>
                            <Tordevik:InputStringClientValidator ErrorMessage="分类名称不能为空。" />
                        </Validators>
                    </Tordevik:ValidatorContainer>
                </td>
            </tr>
             <tr>
                <td class="textright" style="width: 100px">
                    类别导航
                </td>
                <td>
                    <asp:TextBox ID="txtNaviPosition" runat="server" TextMode="MultiLine"
                        Width="98%" Height="50"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    显示顺序
                </td>
                <td>
                    <asp:TextBox ID="txtShowOrder" runat="server" Width="100" Text="0"></asp:TextBox>
                    <span id="txtShowOrderTip" runat="server" />
                    <Tordevik:ValidatorContainer ID="ValidatorContainer4" runat="server" ContainerId="sumMenu"
                        Nullable="false" Width="150" Description="数字越大越靠后。" ControlToValidate="txtShowOrder">
                        <Validators>
                            <Tordevik:InputNumberClientValidator ErrorMessage="显示顺序应为数字。" />
                        </Validators>
                    </Tordevik:ValidatorContainer>
                </td>
            </tr>
              <tr>
                <td class="textright" style="width: 100px">
                    是否启用
                </td>
                <td>
                   <asp:RadioButtonList ID="RadioButtonListIsEnable"
                        runat="server" RepeatDirection="Horizontal" RepeatLayout="Flow">
                        <asp:ListItem Value="0">停用</asp:ListItem>
                        <asp:ListItem Value="1" Selected="True">启用</asp:ListItem>
                    </asp:RadioButtonList>
                </td>
            </tr>
        </table>
        <div class="submitWrap">
            <Tordevik:Button ID="btnSave" runat="server" OnClick="btnSave_Click" EnableClientValidate="true"
                Text="提 交" />
            <Tordevik:Button ID="btnReturn" runat="server" OnClick="btnReturn_Click" EnableClientValidate="False"
                Text="返 回" />
        </div>
    </div>
    <Tordevik:ValidatorSummary ID="sumMenu" runat="server" />
</asp:Content>
