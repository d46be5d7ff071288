<%@ Page Language="VB" MasterPageFile="../form.master" Inherits="Tordevik.Web.Manage.Dialog.editfilename" Title="无标题页" %>

<%@ Register Assembly="Tordevik.Control" Namespace="Tordevik.Control.Validator" TagPrefix="Tordevik" %>
<asp:Content ID="Content2" ContentPlaceHolderID="content" runat="server">
    <!--主体-->
    <div class="m_form">
        <table width="100%" cellspacing="0" cellpadding="0" border="0">
            <tr>
                <td class="textright" style="width: 100px">
                </td>
                <td>
                    <asp:Label ID="labLodName" meta:resourcekey="labLodName" runat="server"></asp:Label>
                    <asp:HiddenField ID="hidEditFilePath" runat="server" />
                    <asp:HiddenField ID="hidEditType" runat="server" />
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    新文件名称
                </td>
                <td>
                    <asp:TextBox ID="txtNewsName" runat="server" ></asp:TextBox>
                    <span id="endName" runat="server"></span><span id="txtNewsNameTip" runat="server">
                    </span>
                    <Tordevik:ValidatorContainer runat="server" ID="ValidatorContainer2" Width="150px" ContainerId="sumMenu"
                        Description="要修改的名称" ControlToValidate="txtNewsName" Nullable="false">
                        <Validators>
                            <Tordevik:AjaxClientValidator runat="server" Url="../service/common.asmx/checkFileName"
                                BeforeAjaxCall="checkbeforeAjaxCall" ErrorMessage="名称中含有非法字符"></Tordevik:AjaxClientValidator>
                        </Validators>
                    </Tordevik:ValidatorContainer>

                    <script type="text/javascript">

                        function checkbeforeAjaxCall() {
                            var value = $get("<%= txtNewsName.ClientID %>").value;
                            if (value != "") {
                                editFileName();
                            } 
                            return false;
                        }
                    </script>

                </td>
            </tr>
        </table>
        <div align="center">
            <asp:Button meta:resourcekey="btnOk" CssClass="button" ID="btnOk" runat="server" Text="提 交"
                OnClick="btnOk_Click" />
            <input type="button" class="button" value="返 回" onclick="cancel()" />
        </div>
    </div>

    <script type="text/javascript">
        function editFileName() {
            var path = $get("<%= hidEditFilePath.ClientID %>").value;
            var type = $get("<%= hidEditType.ClientID %>").value;
            var oldName = $get("<%= labLodName.ClientID %>").innerText;
            var newName = $get("<%= txtNewsName.ClientID %>").value + $get("<%= endName.ClientID %>").innerText;

            var data = {};
            data["path"] = path;
            data["type"] = type;
            data["oldName"] = oldName;
            data["newName"] = newName;
            ok(data);
        }
    </script>

    <Tordevik:ValidatorSummary meta:resourcekey="MenuUrl" ID="sumMenu" runat="server" />
</asp:Content>
