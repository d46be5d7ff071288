<%@ Page Language="VB" MasterPageFile="../blank.Master" Inherits="Tordevik.Web.Manage.Dialog.selectnewstag" %>
 
<asp:Content ID="Content1" ContentPlaceHolderID="content" runat="server">
    <asp:ScriptManagerProxy ID="ScriptManagerProxy1" runat="server">
        <Services>
            <asp:ServiceReference Path="../service/newstag.asmx" />
        </Services>
    </asp:ScriptManagerProxy>
    <script language="javascript" type="text/javascript">
        var result;
        function oks() {
            var resul=new Array();
            for (var i in ids) {
                resul.push(ids[i].dataid + "|" + ids[i].dataname);
            }
            result=resul;
            ok(result);
        }
        function newtag(){
            var val=$("text").value;
            if(val==""){
                alert("请输入要新增的标签");
                $("text").focus();
                return;
            }
            else{
                webservice.newsTags.UpdateTag(val, function(data){
                    if(data==true){
                        $("text").value="";
                        loadTagList();
                    }
                }
                , function() { alert("操作出现错误，请联系管理员！") });
            }
        }
        function delTag() {
            var que = new Array();
            $N("Keys").each(
            function() {
                if ($(this).checked) {
                    que.push($(this).value);
                }
            }
        )
            if (que.length == 0) {
                alert("请选择要删除的标签！");
                return;
            }
            else if(confirm("确定要删除吗？")) {
                webservice.newsTags.DelTag(que, function(data) {
                    if (data == true) {
                        loadTagList();
                    }
                }
                , function() { alert("操作出现错误，请联系管理员！") });
            }
        }
    </script>
    <div class="m_form">
        <div id="tagtop">
            <table id="addtag" width="100%" cellspacing="0" cellpadding="0" border="0">
                <tr>
                    <td class="tl">
                        <b class="r1"></b><b class="r2"></b><b class="r3"></b><b class="r4"></b>
                    </td>
                    <td class="tc">
                    </td>
                    <td class="tr">
                        <b class="r4"></b><b class="r3"></b><b class="r2"></b><b class="r1"></b>
                    </td>
                </tr>
                <tr>
                    <td class="ml">
                    </td>
                    <td>
                        <li>定 义 标 签：
                            <input type="text" id="text" class="text" style="width: 100px" />&nbsp;&nbsp;<input
                                type="button" class="button" id="new" value="添 加" onclick="newtag();" />&nbsp;&nbsp;<input
                                    type="button" class="button" value="删 除" onclick="delTag()" /></li>
                        <li id="tt">已 定 义 标 签：</li>
                        <li style="font-size:13px;color:Red" >可多选以下标签。</li>
                    </td>
                    <td class="mr">
                    </td>
                </tr>
                <tr>
                    <td class="bl">
                        <b class="r4"></b><b class="r3"></b><b class="r2"></b><b class="r1"></b>
                    </td>
                    <td class="bc">
                    </td>
                    <td class="br">
                        <b class="r1"></b><b class="r2"></b><b class="r3"></b><b class="r4"></b>
                    </td>
                </tr>
            </table>
        </div>
        <div id="tagtop1">
            <table id="addtag1" width="100%" cellspacing="0" cellpadding="0" border="0">
                <tr>
                    <td class="tl">
                        <b class="r1"></b><b class="r2"></b><b class="r3"></b><b class="r4"></b>
                    </td>
                    <td class="tc">
                    </td>
                    <td class="tr">
                        <b class="r4"></b><b class="r3"></b><b class="r2"></b><b class="r1"></b>
                    </td>
                </tr>
                <tr>
                    <td class="ml">
                    </td>
                    <td>
                        <li id="Tipli">已选标签：</li>
                    </td>
                    <td class="mr">
                    </td>
                </tr>
                <tr>
                    <td class="bl">
                        <b class="r4"></b><b class="r3"></b><b class="r2"></b><b class="r1"></b>
                    </td>
                    <td class="bc">
                    </td>
                    <td class="br">
                        <b class="r1"></b><b class="r2"></b><b class="r3"></b><b class="r4"></b>
                    </td>
                </tr>
            </table>
        </div>
        <table width="100%" cellspacing="0" cellpadding="0" border="0">
            <tr>
                <td align="center">
                    <asp:Button ID="okButton" runat="server" meta:resourcekey="okButton" Text="提 交"
                        OnClientClick="oks();" />
                    <asp:Button ID="cancelButton" runat="server" meta:resourcekey="cancelButton" Text="取 消"
                        OnClientClick="cancel();" />
                </td>
            </tr>
        </table>
    </div>
    <div id="tagList" class="m_form">
    </div>
    <div id="tagPage" class="m_form">
    </div>
</asp:Content>
