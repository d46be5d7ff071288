<%@ Page Title="无标题页" Language="VB" MasterPageFile="../form.master" AutoEventWireup="true"
    Inherits="Tordevik.Web.Manage.PersonalizedForm.itemadd" %>

<asp:Content ID="Content1" ContentPlaceHolderID="navigator" runat="Server">
    首页 &gt; <a href="schemalist.aspx">
        自定义表单管理</a> &gt; <a href="itemlist.aspx?schemaId=<%=GetInt("schemaId",0) %>">字段管理</a>
    &gt; <span id="showSchemaName" runat="server"></span>&gt; 新增字段
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="content" runat="Server">

    <script type="text/javascript">
        function selectDataType(obj) {
            switch (obj.value) {
                case "1":
                    $get("formatTR").style.display = "";
                    $get("<%=txtDefaultValue.ClientID %>").value = "";
                    $get("<%=txtFormat.ClientID %>").value = "yyyy-MM-dd";
                    break;
                case "2":
                    $get("formatTR").style.display = "none";
                    $get("<%=txtDefaultValue.ClientID %>").value = "0";
                    $get("<%=txtFormat.ClientID %>").value = "";
                    break;
                case "3":
                    $get("formatTR").style.display = "";
                    $get("<%=txtDefaultValue.ClientID %>").value = "0.0";
                    $get("<%=txtFormat.ClientID %>").value = "";
                    break;
                default:
                    $get("formatTR").style.display = "none";
                    $get("<%=txtDefaultValue.ClientID %>").value = "";
                    $get("<%=txtFormat.ClientID %>").value = "";
                    break;
            }
        }
    </script>

    <div class="main">
        <table class="tab1" width="99%" border="0" cellpadding="0" cellspacing="0">
            <tr>
                <td class="textright" style="width: 100">
                    字段标签
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtFieldLabel" Width="300px"></asp:TextBox>
                    <span id="txtFieldLabelTip" runat="server"></span>
                    <kcv:ValidatorContainer Width="150px" runat="server" ID="ValidatorContainer1" ContainerId="sumMenu"
                        ControlToValidate="txtFieldLabel" Nullable="false">
                        <Validators>
                            <kcv:InputStringClientValidator LowerBound="0" UpperBound="100" ErrorMessage="显示名称不能为空。"></kcv:InputStringClientValidator>
                        </Validators>
                    </kcv:ValidatorContainer>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100">
                    字段名称
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtFieldName" Width="300px"></asp:TextBox>
                    <asp:HiddenField ID="hiddenSchemaId" runat="server" />
                    <span id="txtFieldNameTip" runat="server"></span>
                    <kcv:ValidatorContainer Width="150px" runat="server" ID="ValidatorContainer2" ContainerId="sumMenu"
                        Nullable="false" Description="以字母开头，可以包含字母、数字、下划线" ControlToValidate="txtFieldName">
                        <Validators>
                            <kcv:InputStringClientValidator Regex="^[a-zA-Z][a-zA-Z0-9_]{0,127}$" UpperBound="128"
                                ErrorMessage="字段名称不能为空，应以字母开头，可以包含字母、数字、下划线。">
                            </kcv:InputStringClientValidator>
                            <kcv:AjaxClientValidator Url="../service/personalizedform.asmx/PersonalizeFieldNameIsExists"
                                ErrorMessage="字段名称已经存在" BeforeAjaxCall="checkbeforeAjaxCall_tableName" Callback="checkfun_tableName">
                            </kcv:AjaxClientValidator>
                        </Validators>
                    </kcv:ValidatorContainer>
                    <script type="text/javascript">
                    function checkbeforeAjaxCall_tableName() {
                        var value = $get("<%=txtFieldName.ClientID %>").value.trim();
                        var id = $get("<%=hiddenSchemaId.ClientID %>").value;
                        return {
                            fieldName: value,
                            schemaId: id
                        }
                    }
                    function checkfun_tableName(valid) {
                    }
                    </script>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100">
                    字段大小
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtSize" Width="300px"></asp:TextBox>
                    <span id="txtSizeTip" runat="server"></span>
                    <kcv:ValidatorContainer Width="150px" runat="server" ID="ValidatorContainer3" ContainerId="sumMenu"
                        Description="数据库中字段所能容纳数据的大小,只能输入数字" ControlToValidate="txtSize">
                        <Validators>
                            <kcv:InputStringClientValidator LowerBound="0" UpperBound="100" ErrorMessage="字段大小应为数字。" Regex="[0-9]+">
                            </kcv:InputStringClientValidator>
                        </Validators>
                    </kcv:ValidatorContainer>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100">
                    字段排序
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtSequence" Width="300px" Text="1"></asp:TextBox>
                    <span id="txtSequenceTip" runat="server"></span>
                    <kcv:ValidatorContainer Width="150px" runat="server" ID="ValidatorContainer4" ContainerId="sumMenu"
                        Nullable="false" Description="数字越大，排序越后" ControlToValidate="txtSequence">
                        <Validators>
                            <kcv:InputStringClientValidator LowerBound="0" UpperBound="100" ErrorMessage="字段排序应为数字。" Regex="[0-9]+">
                            </kcv:InputStringClientValidator>
                        </Validators>
                    </kcv:ValidatorContainer>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100">
                    数据类型
                </td>
                <td>
                    <asp:DropDownList runat="server" ID="dropDataType" onchange="selectDataType(this)">
                        <asp:ListItem Text="字符型" Value="0"></asp:ListItem>
                        <asp:ListItem Text="日期型" Value="1"></asp:ListItem>
                        <asp:ListItem Text="数字型" Value="2"></asp:ListItem>
                        <asp:ListItem Text="小数型" Value="3"></asp:ListItem>
                    </asp:DropDownList>
                    <span id="formatTR">格式化</span>
                    <asp:TextBox runat="server" ID="txtFormat" Width="300px"></asp:TextBox>
                    <span id="txtFormatTip" runat="server" class="msgNone">格式化字符串，只对日期型，小数型有效。如yyyy-MM-dd </span>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100">
                    工具提示
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtTooltip" Width="300px"></asp:TextBox>
                    <span id="txtTooltipTip" runat="server" class="msgNone">字段的提示说明 </span>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100">
                    字段属性
                </td>
                <td>
                    <asp:CheckBoxList RepeatColumns="3" RepeatLayout="Flow" ID="checkFieldProperty" runat="server">
                        <asp:ListItem Text="是否允许修改" Value="0" Selected="True"></asp:ListItem>
                        <asp:ListItem Text="是否必填项" Value="1" Selected="True"></asp:ListItem>
                        <asp:ListItem Text="是否在列表显示" Value="2" Selected="True"></asp:ListItem>
                    </asp:CheckBoxList>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    字段控件
                </td>
                <td>
                    <asp:DropDownList Width="135px" runat="server" ID="dplControl" onchange="slectControl()">
                        <asp:ListItem Value="none" Selected="True" Text="请选择控件"></asp:ListItem>
                        <asp:ListItem Value="SingleLineText" Text="文本输入框(单行)"></asp:ListItem>
                        <asp:ListItem Value="MultiLineText" Text="文本输入框(多行)"></asp:ListItem>
                        <asp:ListItem Value="PassWordText" Text="密码框"></asp:ListItem>
                        <asp:ListItem Value="CheckBox" Text="复选框"></asp:ListItem>
                        <asp:ListItem Value="CheckBoxList" Text="复选框列表"></asp:ListItem>
                        <asp:ListItem Value="RadioBoxList" Text="单选列表"></asp:ListItem>
                        <asp:ListItem Value="DropDownList" Text="下拉列表"></asp:ListItem>
                        <asp:ListItem Value="ListBox" Text="下拉列表(多选)"></asp:ListItem>
                        <asp:ListItem Value="DateSelectBox" Text="日期控件"></asp:ListItem>
                        <asp:ListItem Value="TimeSelectBox" Text="日期时间控件"></asp:ListItem>
                        <asp:ListItem Value="EditorControl" Text="文本编辑器"></asp:ListItem>
                        <asp:ListItem Value="UploadFile" Text="文件上传控件"></asp:ListItem>
                        <asp:ListItem Value="UploadSelectFile" Text="文件上传选择控件"></asp:ListItem>
                    </asp:DropDownList>
                    <span id="dplControlTip" runat="server"></span>
                    <kcv:ValidatorContainer runat="server" ID="ValidatorContainer5ss" ControlToValidate="dplControl"
                        ContainerId="sumMenu" Nullable="true" Description="与字段对应的控件">
                        <Validators>
                            <kcv:CustomClientValidator ErrorMessage="请选择正确的控件" ClientFunction="validateControls">
                            </kcv:CustomClientValidator>
                        </Validators>
                    </kcv:ValidatorContainer>

                    <script type="text/javascript">
                        function validateControls() {
                            var control = $get("<%=dplControl.ClientID %>");
                            if (control.value == "none") {
                                control.errorMessage = "必须按要求选择控件";
                                return false;
                            }
                            return true;
                        }
                    </script>

                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    默认值</td>
                <td>
                    <asp:TextBox runat="server" ID="txtDefaultValue"></asp:TextBox>
                </td>
            </tr>
            <tr style="display: none">
                <td class="textright" style="width: 100px">
                    默认值</td>
                <td>
                    <asp:DropDownList runat="server" ID="dplDirectory">
                        <asp:ListItem Value="0" Text="水平"></asp:ListItem>
                        <asp:ListItem Value="1" Text="垂直"></asp:ListItem>
                    </asp:DropDownList>
                </td>
            </tr>
            <tr style="display: none">
                <td class="textright" style="width: 100px">
                    默认值
                </td>
                <td>
                    <asp:TextBox runat="server" Text="0" ID="txtNum"></asp:TextBox>
                    <asp:Button runat="server" ID="btnSet" Text="设 置" OnClientClick="slectControl();" OnClick="btnSet_Click" />
                    <span id="txtNumTip" runat="server"></span>
                    <kcv:ValidatorContainer runat="server" ID="ValidatorContainer7" ContainerId="sumMenu"
                        Nullable="true" Description="选项数目,只能是数字" ControlToValidate="txtNum">
                        <Validators>
                            <kcv:InputNumberClientValidator ErrorMessage="选项数目应为数字。">
                            </kcv:InputNumberClientValidator>
                        </Validators>
                    </kcv:ValidatorContainer>
                </td>
            </tr>
            <tr id="dataRows" style="display: none">
                <td colspan="3">
                    <asp:Repeater ID="rowsList" runat="server">
                        <HeaderTemplate>
                            <table cellpadding="0" cellspacing="0" width="99%" border="0" align="center" class="tab1">
                        </HeaderTemplate>
                        <ItemTemplate>
                            <tr>
                                <td class="textright" style="width: 100">
                                    选项值
                                </td>
                                <td>
                                    <asp:TextBox ID="txtValue" runat="server" />
                                </td>
                                <td class="textright" style="width: 100">
                                    选项显示名称
                                </td>
                                <td>
                                    <asp:TextBox ID="txtTitle" runat="server" /><span id="txtTitleTip" class="msgNone">选项显示名称</span>
                                </td>
                            </tr>
                        </ItemTemplate>
                        <FooterTemplate>
                            </table>
                        </FooterTemplate>
                    </asp:Repeater>
                </td>
            </tr>
            <tr id="widthTD" style="display: none">
                <td class="textright" style="width: 100px">
                    宽度
                </td>
                <td>
                    <asp:TextBox runat="server" Text="0" ID="txtWidth"></asp:TextBox>px <span id="txtWidthTip" runat="server"></span>
                    <kcv:ValidatorContainer runat="server" ID="ValidatorContainer8" ContainerId="sumMenu"
                        Description="宽度,只能是数字" ControlToValidate="txtWidth">
                        <Validators>
                            <kcv:InputNumberClientValidator ErrorMessage="请填写正确的宽度">
                            </kcv:InputNumberClientValidator>
                        </Validators>
                    </kcv:ValidatorContainer>
                </td>
            </tr>
            <tr id="heightTD" style="display: none">
                <td class="textright" style="width: 100px">
                    高度
                </td>
                <td>
                    <asp:TextBox runat="server" Text="0" ID="txtHeight"></asp:TextBox>px <span id="txtHeightTip" runat="server"></span>
                    <kcv:ValidatorContainer runat="server" ID="ValidatorContainer9" ContainerId="sumMenu"
                        Description="高度,只能是数字" ControlToValidate="txtHeight">
                        <Validators>
                            <kcv:InputNumberClientValidator ErrorMessage="请填写正确的高度">
                            </kcv:InputNumberClientValidator>
                        </Validators>
                    </kcv:ValidatorContainer>
                </td>
            </tr>
            <tr id="fileUrl" style="display: none">
                <td class="textright" style="width: 100px">
                    默认值
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtUrl" Width="200px"></asp:TextBox>
                </td>
            </tr>
            <tr style="display: none">
                <td class="textright" style="width: 100px">
                    默认值</td>
                <td>
                    <asp:TextBox runat="server" ID="txtMultiLine" Width="300px" TextMode="MultiLine"
                        Height="70px"></asp:TextBox>
                </td>
            </tr>
            <tr style="display: none">
                <td class="textright" style="width: 100px">
                    默认值</td>
                <td>
                    <asp:TextBox runat="server" ID="txtDateDefaultValue" class="Wdate" 
                        onFocus="WdatePicker({isShowClear:false,readOnly:true})"></asp:TextBox>
                </td>
            </tr>
            <tr style="display: none">
                <td class="textright" style="width: 120px">
                    默认值</td>
                <td>
                    <asp:TextBox runat="server" ID="txtTimeDefautValue" Width="170px" class="Wdate" 
                        onFocus="WdatePicker({isShowClear:false,readOnly:true,dateFmt:'yyyy-MM-dd HH:mm:ss'})"></asp:TextBox>
                </td>
            </tr>
            <tr style="display: none">
                <td class="textright" style="width: 100px">
                    默认值</td>
                <td>
                    <asp:TextBox runat="server" ID="txtPwd" TextMode="Password"></asp:TextBox>
                </td>
            </tr>
            <tr style="display: block">
                <td class="textright" style="width: 100px">
                    默认值</td>
                <td>
                    <asp:TextBox runat="server" ID="txtChkTitle"></asp:TextBox>
                    <asp:TextBox runat="server" ID="txtChkValue"></asp:TextBox>
                    <asp:CheckBox runat="server" ID="checkBox" /><span id="Span14" class="msgNone"> 选项默认值</span>
                </td>
                <td>
                </td>
            </tr>
        </table>
        <div class="submitWrap">
            <kcv:Button EnableClientValidate="true" OnClick="btnSave_Click1" Text="提 交" runat="server"
                ID="btnSave" />
            <kcv:Button EnableClientValidate="false" OnClick="btnReturn_Click" Text="返 回" runat="server"
                ID="btnReturn" />
        </div>
    </div>
    <kcv:ValidatorSummary runat="server" ID="sumMenu" />

    <script type="text/javascript">
        //控件改变后触发
        function slectControl() {
            var obj = $get('<%=dplControl.ClientID %>').value;
            switch (obj) {
                case "SingleLineText":
                case "PassWordText":
                    $get("dataRows").style.display = "none";
                    break;
                case "EditorControl":
                case "MultiLineText":
                    $get("dataRows").style.display = "none";
                    break;
                case "DateSelectBox":
                case "TimeSelectBox":
                    $get("dataRows").style.display = "none";
                    break;
                case "UploadFile":
                case "UploadSelectFile":
                    $get("dataRows").style.display = "none";
                    $get("fileUrl").style.display = "";
                    $get("widthTD").style.display = "";
                    $get("heightTD").style.display = "";
                    break;
                default:
                    break;
            }
        }
    </script>

</asp:Content>
