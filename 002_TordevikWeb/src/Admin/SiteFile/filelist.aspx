<%@ Page Title="无标题页" Language="vb" AutoEventWireup="false" MasterPageFile="~/admin/list.master" CodeBehind="filelist.aspx.vb" Inherits="Tordevik.Web.Manage.SiteFile.filelist" %>
<%@ Register Assembly="AspNetPager" Namespace="Wuqi.Webdiyer" TagPrefix="webdiyer" %>
<asp:Content ContentPlaceHolderID="navigator" runat="server">
    <asp:ScriptManagerProxy ID="ScriptManagerProxy1" runat="server">
    <Services>
        <asp:ServiceReference Path="../service/sitefile.asmx" />
    </Services>
    </asp:ScriptManagerProxy>
    首页 &gt; 站点文件管理
</asp:Content>
<asp:Content ContentPlaceHolderID="menu" runat="server">
<script type="text/javascript">    jQuery("#checkAll").click(function () { jQuery("input[name='cheOpt']").attr("checked", jQuery(this).attr("checked")); });</script>
    <asp:LinkButton ID="returnForder" runat="server" onclick="returnForder_Click">返回上级目录</asp:LinkButton>
    ┊  <input type="checkbox" id="checkAll"  onclick="checkFan(this);"/><label for="checkAll">全选</label> ┊
    <asp:HyperLink ID="btnAddForder" runat="server">创建目录</asp:HyperLink>
    ┊
    <asp:HyperLink ID="btnUpLoadFile" runat="server">上传文件</asp:HyperLink>
    ┊
    <asp:LinkButton ID="delCheckFile" runat="server" 
        OnClientClick="return confirm('确定要删除选中项吗？')" onclick="delCheckFile_Click">删除</asp:LinkButton>
    ┊
    <asp:LinkButton ID="clearForderLink" runat="server" 
        OnClientClick="return confirm('确定要清空选中文件夹吗？')" onclick="clearForderLink_Click">清空文件夹</asp:LinkButton>

</asp:Content>
<asp:Content ContentPlaceHolderID="contentlist" runat="server">
    当前目录:<asp:Label ID="thisForder" runat="server"></asp:Label>
    <div class="">
        <asp:Repeater ID="fileList" runat="server" onitemdatabound="fileList_ItemDataBound" 
            onitemcommand="fileList_ItemCommand">
            <HeaderTemplate>
                <table class="formTB" style="width:100%; margin:2px auto;">
                <tr>
                    <th width="30" align="center"></th>
                    <th >文件名</th>
                    <th width="40" align="center">类型</th>
                    <th width="60" align="center">大小</th>
                    <th width="140" align="center">修改时间</th>
                    <th width="100" align="center">操作</th>
                </tr>
            </HeaderTemplate>
            <ItemTemplate>
                <tr>
                    <td align="center">
                        <asp:CheckBox ID="cheOpt" runat="server" /><asp:HiddenField ID="hiddenCheOpt" runat="server" />
                    </td>
                    <td>
                        <asp:Image ID="fileItemImg" runat="server" onerror="this.onerror = null; this.src = '../images/file/unknown.gif';" />
                        <asp:HyperLink ID="labFileName" runat="server"></asp:HyperLink>
                    </td>
                    <td>
                        <asp:Label ID="fileType" runat="server"></asp:Label>
                    </td>
                    <td>
                        <asp:Label ID="fileSize" runat="server"></asp:Label>
                    </td>
                    <td>
                        <asp:Label ID="fileEditTime" runat="server"></asp:Label>
                    </td>
                    <td align="center">
                        <asp:HyperLink ID="updateNameLink" runat="server">改名</asp:HyperLink>
                        <asp:LinkButton ID="delLink" runat="server" CommandName="delete" 
                           OnClientClick="return confirm('确定要删除吗？')" >删除</asp:LinkButton>
                        <asp:HyperLink ID="editTxtLink" runat="server">文本编辑</asp:HyperLink>
                    </td>
                </tr>
            </ItemTemplate>
            <FooterTemplate>
                </table>
            </FooterTemplate>
        </asp:Repeater>
    </div>
</asp:Content>
<asp:Content ContentPlaceHolderID="pages" runat="server">
    <webdiyer:AspNetPager ID="filePage" UrlPaging="true" runat="server" 
        onpagechanging="filePage_PageChanging">
    </webdiyer:AspNetPager>
</asp:Content>
