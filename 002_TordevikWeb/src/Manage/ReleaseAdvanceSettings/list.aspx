<%@ Page Title="" Language="VB" MasterPageFile="../form.master" AutoEventWireup="false" CodeFile="list.aspx.vb"
    Inherits="Tordevik.Web.Manage.ReleaseAdvanceSettings.list" %>

<asp:Content ID="Content1" ContentPlaceHolderID="navigator" runat="server">
    首页 &gt; 文件碎片生成配置
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="content" runat="server">
    <div class="m_form">
        <asp:Repeater ID="columnrepeater" runat="server" OnItemDataBound="columnrepeater_ItemDataBound">
            <HeaderTemplate>
                <table cellpadding="0" cellspacing="0" width="100%" border="0" class="tab1">
                    <tr>
                        <th>栏目</th>
                        <th>碎片数字统计</th>
                        <th>配置</th>
                    </tr>
                    <tr>
                        <td align="center" width="30%">
                            <asp:Literal ID="LiteralNodeCount" runat="server"></asp:Literal>
                            </td>
                            <td align="center">
                                <asp:HyperLink ID="hyperLinkSetting" runat="server">设置</asp:HyperLink>
                               
                            </td>
                        </tr>
                    </tr>
            </HeaderTemplate>
            <ItemTemplate>
                <asp:Label ID="LabelColumnName" runat="server"></asp:Label>
            </ItemTemplate>
            <FooterTemplate>
                </table>
            </FooterTemplate>
        </asp:Repeater>
        
        <input type="hidden" id="hiddenIds" runat="server" />
        <script type="text/javascript">
            var hiddenIdsClientId = '<%= hiddenIds.ClientID %>';
        </script>

    </div>

</asp:Content>
