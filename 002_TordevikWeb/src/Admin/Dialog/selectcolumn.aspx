<%@ Page Language="VB" MasterPageFile="../blank.Master" Inherits="Tordevik.Web.Manage.Dialog.selectcolumn" Title="" %>

<asp:Content ID="Content1" ContentPlaceHolderID="content" runat="server">

    <script language="javascript" type="text/javascript">
         
        var result = new Array();
        
        function preparData() {
            var id = "<%= drpColumn.ClientID %>";
            var control = document.getElementById(id);
            if(control.value == ""){
                alert("请选一下文章所属栏目!");
                return false;
            }
            result[0] = control.value + "|" + control.options[control.selectedIndex].text;
            

            ok(result);
        }
    </script>

    <!--主体-->
    <div class="m_form">
        <table width="100%" cellspacing="0" cellpadding="0" border="0">
            <tr>
                <td align="center">
                    <asp:ListBox ID="drpColumn" runat="server" meta:resourcekey="drpColumn" Width="350px"
                        Height="100px" SelectionMode="Single"></asp:ListBox>
                </td>
            </tr>
            <tr>
                <td   align="center">
                    <Tordevik:Button ID="okButton" runat="server" meta:resourcekey="okButton" Text="提 交"
                        OnClientClick="return preparData();" />
                    <Tordevik:Button ID="cancelButton" runat="server" meta:resourcekey="cancelButton" Text="取 消"
                        OnClientClick="return cancel();" />
                </td>
            </tr>
        </table>
    </div>
</asp:Content>
