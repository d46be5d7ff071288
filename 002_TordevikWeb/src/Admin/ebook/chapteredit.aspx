<%@ Page Title="" Language="VB" MasterPageFile="../form.master"
    Inherits="Tordevik.Web.Manage.ebook.chapteredit" ValidateRequest="false" %>

<%@ Register Src="~/admin/UserControls/foot.ascx" TagPrefix="uc1" TagName="foot" %>
<asp:Content ID="Content1" ContentPlaceHolderID="navigator" runat="server">
    首页 &gt;<a href="booklist.aspx">电子书管理</a>&gt;<asp:HyperLink ID="HyperLinkNavi"
        runat="server"></asp:HyperLink>
    &gt; 新改章节
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="content" runat="server">
    <div class="searchWrap submitForm">
        <div class="sortBarTit">
            <h3>
            </h3>
        </div>
        <table cellpadding="0" cellspacing="0" border="0">
            <tr>
                <td class="textright" style="width: 100px">
                    章节序号
                </td>
                <td>
                    <asp:TextBox ID="TextBoxIdNumber" runat="server" Width="100"></asp:TextBox>
                     <span id="TextBoxIdNumberTip" runat="server" />
                    <Tordevik:ValidatorContainer ID="ValidatorContainer1" runat="server" Nullable="false"
                        ContainerId="sumSiteSetting" Description="章节序号应为数字。" ControlToValidate="TextBoxIdNumber">
                        <Validators>
                            <Tordevik:InputNumberClientValidator ErrorMessage="章节序号应为数字。" />
                        </Validators>
                    </Tordevik:ValidatorContainer>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    章节名称
                </td>
                <td>
                    <Tordevik:TextBox ID="TextBoxTitle" runat="server" MaxLength="100" Width="400"></Tordevik:TextBox>
                    <span id="TextBoxTitleTip" runat="server" />
                    <Tordevik:ValidatorContainer ID="ValidatorContainer19" runat="server" Nullable="false"
                        ContainerId="sumSiteSetting" Description="请填写章节名称" ControlToValidate="TextBoxTitle">
                        <Validators>
                            <Tordevik:InputStringClientValidator ErrorMessage="章节名称不能为空。" />
                        </Validators>
                    </Tordevik:ValidatorContainer>
                </td>
            </tr>
            
        </table>
        <div class="submitWrap">
            <Tordevik:Button ID="btnSave" runat="server" OnClick="btnSave_Click" EnableClientValidate="true"
                ValidateGroup="default" Text="提 交" />
            <Tordevik:Button ID="btnBack" runat="server" OnClick="btnBack_Click" EnableClientValidate="False"
                Text="返 回" />
        </div>
        <Tordevik:ValidatorSummary ID="sumSiteSetting" runat="server" />
    </div>
</asp:Content>
