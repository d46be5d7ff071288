<%@ Page Language="VB" MasterPageFile="../blank.Master" Inherits="Tordevik.Web.Manage.Dialog.selectspecial" Title="无标题页" %>

<asp:Content ID="Content1" ContentPlaceHolderID="content" runat="server">
    <asp:Repeater ID="repeater" EnableViewState="false" runat="server">
        <HeaderTemplate>
            <table width="100%" cellpadding="0" cellspacing="0">
        </HeaderTemplate>
        <ItemTemplate>
                            <asp:Literal ID="childs" runat="server"></asp:Literal>
                        </ItemTemplate>
        <FooterTemplate>
                            </table>
                        </FooterTemplate>
    </asp:Repeater>
                </td>
            </tr>
            <tr>
                <td align="center">
                    <asp:Button ID="okButton" runat="server" meta:resourcekey="okButton" Text="提 交"
                        OnClientClick="preparData();" />
                    <asp:Button ID="cancelButton" runat="server" meta:resourcekey="cancelButton" Text="取 消"
                        OnClientClick="cancel();" />
                </td>
            </tr>
        </table>
    </div>
    <div class="m_pages">
        <Tordevik:AspNetPager PageSize="10" ID="pager" runat="server" UrlPaging="true" OnPageChanging="pager_PageChanging">
        </Tordevik:AspNetPager>
    </div>
</asp:Content>
