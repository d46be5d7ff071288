<%@ Page Title="" Language="VB" MasterPageFile="../form.master" AutoEventWireup="false"
    CodeFile="settings.aspx.vb" Inherits="Tordevik.Web.Manage.ReleaseAdvanceSettings.settings" %>

<asp:Content ID="Content1" ContentPlaceHolderID="navigator" runat="server">
    首页 &gt; <a href="list.aspx">文件碎片生成配置</a>&gt;<asp:Literal ID="LiteralColumnName" runat="server"></asp:Literal>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="content" runat="server">
    <div class="m_form">
        <div class="form">
                        栏目热点
            

            <fieldset class="action">
                <Tordevik:Button ID="ButtonSubmit" runat="server" Text="提 交" OnClick="ButtonSubmit_Click"
                    EnableClientValidate="true" />
            <Tordevik:Button ID="ButtonCancel" runat="server" Text="返 回" OnClientClick="location.href='list.aspx';return;" />
        </div>
    </div>
</asp:Content>
