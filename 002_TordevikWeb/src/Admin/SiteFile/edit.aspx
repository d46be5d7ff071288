<%@ Page Title="无标题页" Language="VB" MasterPageFile="~/admin/form.master" AutoEventWireup="false" Inherits="Tordevik.Web.Manage.SiteFile.edit" %>
<asp:Content ID="Content1" ContentPlaceHolderID="navigator" runat="server">
    首页 &gt; <a href="#" id="tempFileA" runat="server">站点文件管理</a> &gt; <span id="showTemName" runat="server"></span>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="content" runat="server">

 
    <asp:TextBox ID="txtFileContent" runat="server" Width="100%" Height="400px" TextMode="MultiLine"></asp:TextBox>
    <div class="submitWrap">
        <Tordevik:Button EnableClientValidate="true" ID="btnOk" runat="server" Text="提 交" onclick="btnOk_Click" />
        <Tordevik:Button EnableClientValidate="false" ID="btnReturn" runat="server" Text="返 回" 
            onclick="btnReturn_Click" />
    </div>
</asp:Content>
