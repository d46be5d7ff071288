<%@ Page Title="无标题页" Language="vb" 
    MasterPageFile="../form.master" 
    Inherits="Tordevik.Web.Manage.Survey.surveyitemedit" ValidateRequest="false" %>

<asp:Content ContentPlaceHolderID="navigator" runat="server">
    <div id="m_position">
        首页 &gt; <a href="surveylist.aspx">问卷调查管理</a> &gt;
        <a href="surveyitemlist.aspx">内容调查选项管理</a> &gt; 修噶问卷调查选项</div>
</asp:Content>
<asp:Content ContentPlaceHolderID="content" runat="server">
    <div id="m_dataEdit">
        <table cellpadding="0" cellspacing="0" border="0" align="center" class="tab0">
            <tr>
                <td class="textright" style="width: 20%">
                    问题标题
                </td>
                <td style="width: 80%">
                    <asp:TextBox runat="server" ID="txtQuestionTitle" Width="300px" />
                    
                    <span id="txtQuestionTitleTip" runat="server"></span>
                    <tordevik:ValidatorContainer runat="server" ControlToValidate="txtQuestionTitle" ContainerId="summary1" ID="ValidatorContainer2" Nullable="false">
                    <tordevik:InputStringClientValidator runat="server" ErrorMessage="问题题目不能为空。" /></tordevik:ValidatorContainer>
                </td>
            </tr>
            
            <tr>
                <td class="textright" style="width:100px">
                    排序序号
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtShowOrder" Text="0" />
                    <span id="txtShowOrderTip" runat="server"></span>
                    <tordevik:ValidatorContainer runat="server" ControlToValidate="txtShowOrder" ContainerId="summary1" ID="ValidatorContainer1" Description="排序序号值越大越靠后。">
                    <tordevik:InputNumberClientValidator runat="server" ErrorMessage="排序序号应为数字。" /></tordevik:ValidatorContainer>
                </td>
            </tr>
           
            <tr>
                <td class="textright" style="width: 100px">
                    是否启用
                </td>
                <td>
                    <asp:RadioButtonList ID="rblIsEnable" runat="server" RepeatDirection="Horizontal" RepeatLayout="Flow">
                        <asp:ListItem Value="0" Selected="True">是</asp:ListItem>
                        <asp:ListItem Value="1">否</asp:ListItem>
                    </asp:RadioButtonList>
                </td>
            </tr>
             <tr>
                <td class="textright" style="width: 20%;">
                    排序方式
                </td>
                <td>
                    <asp:DropDownList runat="server" ID="dplDirectory">
                        <asp:ListItem Value="0" Text="水平"></asp:ListItem>
                        <asp:ListItem Value="1" Text="垂直"></asp:ListItem>
                    </asp:DropDownList>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 20%;">
                    问题类型
                </td>
                <td>
                    <asp:DropDownList runat="server" ID="dplQuestionType" onclick="slectControl();">
                        <asp:ListItem Value="radioList" Text="单项选择"></asp:ListItem>
                        <asp:ListItem Value="checklist" Text="多项选择"></asp:ListItem>
                         <asp:ListItem Value="singleText" Text="单行文本"></asp:ListItem>
                         <asp:ListItem Value="multiText" Text="多行文本"></asp:ListItem>
                    </asp:DropDownList>
                    <span id="dplQuestionTypeTip" runat="server">选择问题类型</span>
                </td>
            </tr>
            <tr id="numbers">
                <td class="textright" style="width: 20%;">
                    文本框宽度
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtWidth" Text="0" />
                    <span id="txtWidthTip" runat="server"></span>
                    <tordevik:ValidatorContainer runat="server" ControlToValidate="txtWidth" ContainerId="summary1" ID="ValidatorContainer4" Nullable="true">
                    <tordevik:InputNumberClientValidator runat="server" ErrorMessage="宽度应为数字。" /></tordevik:ValidatorContainer>
                </td>
            </tr>
            <tr id="heitht" style="display: none;">
                <td class="textright" style="width: 20%;">
                    文本框高度
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtHeight" Text="0" />
                    <span id="txtHeightTip" runat="server"></span>
                    <tordevik:ValidatorContainer runat="server" ControlToValidate="txtHeight" ContainerId="summary1" ID="ValidatorContainer5" Nullable="true">
                    <tordevik:InputNumberClientValidator runat="server" ErrorMessage="高度应为数字。" /></tordevik:ValidatorContainer>
                </td>
            </tr>
            <tr id="setNum" >
                <td class="textright" style="width: 100px">
                    设置选项数目
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtNum" Text="0" />
                    <asp:Button runat="server" ID="btnSet" Text="设 置" OnClientClick="slectControl();" OnClick="btnSet_Click"/>
                    <span id="txtNumTip" runat="server"></span>
                    <tordevik:ValidatorContainer runat="server" ControlToValidate="txtNum" ContainerId="summary1" ID="ValidatorContainer7" Nullable="true" Description="选项数目,只能是数字">
                    <tordevik:InputNumberClientValidator ErrorMessage="请填写正确的选项数目" runat="server" /></tordevik:ValidatorContainer>
                </td>
            </tr>
            <tr id="dataRows" >
                <td colspan="3">
                    <asp:Repeater ID="rowsList" runat="server">
                        <HeaderTemplate>
                            <table cellpadding="0" cellspacing="0" width="99%" border="0" align="center" class="tab1">
                        </HeaderTemplate>
                        <ItemTemplate>
                            <tr>
                                <td align="left">
                                    <asp:TextBox runat="server" ID="txtValue" />
                                    选项标题:<asp:TextBox runat="server" ID="txtTitle" Width="60%" /><span id="txtTitleTip" class="msgNone">选项显示名称</span>
                                </td>
                            </tr>
                        </ItemTemplate>
                        <FooterTemplate>
                            </table>
                        </FooterTemplate>
                    </asp:Repeater>
                </td>
            </tr>
        </table>
        <div class="submitWrap">
            <tordevik:Button EnableClientValidate="true" ID="btnOk" runat="server" Text="提 交" onClick="btnOk_Click" />
            &nbsp;
            <tordevik:Button ID="btnBack" runat="server" Text="返 回" onClick="btnBack_Click" />
        </div>
    </div>
    <tordevik:ValidatorSummary ID="summary1" runat="server" />
    <script type="text/javascript">
        var questionType = document.getElementById("<%=dplQuestionType.ClientID %>");
        function slectControl() {
            if (questionType.value == "radioList") {
                $("#setNum").css("display", "");
                $("#txtNum").val("0");
                $("#dataRows script").remove().end().find("tr").remove();
            }
            if (questionType.value == "checklist") {
                $("#setNum").css("display", "");
                $("#txtNum").val("0");
                $("#dataRows script").remove().end().find("tr").remove();
            }
            if (questionType.value == "singleText") {
                $("#setNum").css("display", "none");
                $("#dataRows script").remove().end().find("tr").remove();
            }
            if (questionType.value == "multiText") {
                $("#setNum").css("display", "none");
                $("#heitht").css("display", "");
                $("#dataRows script").remove().end().find("tr").remove();
            } else {
                $("#heitht").css("display", "none");
             }
            
        }
        $(document).ready(function () {
            if (questionType.value == "singleText") {
                $("#setNum").css("display", "none");
                $("#dataRows script").remove().end().find("tr").remove();
            }
            if (questionType.value == "multiText") {
                $("#setNum").css("display", "none");
                $("#heitht").css("display", "");
                $("#dataRows script").remove().end().find("tr").remove();
            }
        });
</script>
</asp:Content>
