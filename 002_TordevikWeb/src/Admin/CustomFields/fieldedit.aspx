<%@ Page Title="无标题页" Language="VB" MasterPageFile="../form.master" AutoEventWireup="true" Inherits="Tordevik.Web.Manage.CustomFields.fieldedit"  ValidateRequest="false"%>

<%@ Register TagPrefix="asp" Namespace="Tordevik.Control.Validator" Assembly="Tordevik.Control" %>
<%@ Register TagPrefix="tordevik" Namespace="Tordevik.Control" Assembly="Tordevik.Control" %>

<asp:Content ID="Content1" ContentPlaceHolderID="navigator" runat="server">
    首页 &gt; <a href="fieldlist.aspx">用户自定义管理</a> &gt;
    编辑用户自定义字段</div>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="content" runat="server">
<div id="form">
        <table width="100%" border="0" cellspacing="0" cellpadding="0" align="center" class="form">
            <tr>
                <td colspan="2" class="content_info_title">
                    <asp:Literal ID="lblClassName" runat="server" Text=""></asp:Literal>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width:100px">
                    字段名称
                </td>
                <td>
                    <asp:Label ID="txtFieldName" runat="server" Text=""></asp:Label>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width:100px">
                    显示名称
                </td>
                <td>
                    <asp:TextBox ID="txtName" runat="server"></asp:TextBox>
                    <span id="txtNameTip" runat="server"></span>
                    <asp:ValidatorContainer ID="ValidatorContainer2" runat="server" ContainerId="summary1"
                        Nullable="false" Description="控件的显示标题。" ControlToValidate="txtName">
                        <Validators>
                             <asp:InputStringClientValidator ErrorMessage="显示名称不能为空。" />
                        </Validators>
                    </asp:ValidatorContainer>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width:100px">
                    工具提示
                </td>
                <td>
                    <asp:TextBox ID="txtTool" runat="server"></asp:TextBox>
                    
                </td>
            </tr>
            <tr>
                <td class="textright" style="width:100px">
                    是否必填
                </td>
                <td>
                    <asp:RadioButtonList ID="rdRequired" runat="server" RepeatDirection="Horizontal"
                        RepeatLayout="Flow">
                        <asp:ListItem Value="0" Selected="True">是</asp:ListItem>
                        <asp:ListItem Value="1">否</asp:ListItem>
                    </asp:RadioButtonList>
                    
                </td>
            </tr>
            <tr>
                <td class="textright" style="width:100px">
                    排序序号
                </td>
                <td>
                    <asp:TextBox ID="txtOrder" runat="server"></asp:TextBox>
                    <span id="txtOrderTip" runat="server"></span>
                    <asp:ValidatorContainer ID="ValidatorContainer3" runat="server" ContainerId="summary1"
                        Description="只能输入数字，序号越大，控件显示的位置越靠后" ControlToValidate="txtOrder">
                        <Validators>
                            <asp:InputNumberClientValidator ErrorMessage="排序序号应为数字。" />
                        </Validators>
                    </asp:ValidatorContainer>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    数据类型
                </td>
                <td>
                    <asp:DropDownList ID="dplDataType" runat="server" Width="135px">
                        <asp:ListItem Value="String">字符型</asp:ListItem>
                        <asp:ListItem Value="Int32">整数</asp:ListItem>
                        <asp:ListItem Value="DateTime">日期型</asp:ListItem>
                        <asp:ListItem Value="Decimal">小数型</asp:ListItem>
                    </asp:DropDownList>

                    <span id="dplDataTypeTip"></span>

                </td>
            </tr>
            <tr>
                <td class="textright" style="width:100px">
                    字段控件
                </td>
                <td>
                    <asp:DropDownList ID="dplControl" runat="server" Width="135px"  onchange="slectControl()">
                        <asp:ListItem Value="" Selected="True">请选择控件</asp:ListItem>
                        <asp:ListItem Value="SingleLineText">文本输入框(单行)</asp:ListItem>
                        <asp:ListItem Value="MultiLineText">文本输入框(多行)</asp:ListItem>
                        <asp:ListItem Value="PassWordText">密码框</asp:ListItem>
                        <asp:ListItem Value="CheckBox">复选框</asp:ListItem>
                        <asp:ListItem Value="CheckBoxList">复选框列表</asp:ListItem>
                        <asp:ListItem Value="RadioBoxList">单选列表</asp:ListItem>
                        <asp:ListItem Value="DropDownList">下拉列表</asp:ListItem>
                        <asp:ListItem Value="ListBox">下拉列表(多选)</asp:ListItem>
                        <asp:ListItem Value="DateSelectBox">日期控件</asp:ListItem>
                        <asp:ListItem Value="TimeSelectBox">日期时间控件</asp:ListItem>
                        <asp:ListItem Value="EditorControl">文本编辑器</asp:ListItem>
                        <asp:ListItem Value="UploadFile">文件上传控件</asp:ListItem>
                        <asp:ListItem Value="UploadSelectFile">文件上传选择控件</asp:ListItem>
                    </asp:DropDownList>
                    <span id="dplControlTip" runat="server"></span>
                    <asp:ValidatorContainer ID="ValidatorContainer5" runat="server" Nullable="False"
                        Description="字段控件" ControlToValidate="dplControl" ContainerId="summary1">
                        <Validators>
                             <asp:InputStringClientValidator ErrorMessage="请选择字段控件"  />
                        </Validators>
                    </asp:ValidatorContainer>
                </td>
            </tr>
            <tr id="FieldSize" style="display: none">
                <td class="textright" style="width:100px">
                    字段大小
                </td>
                <td>
                    <asp:TextBox ID="txtSize" runat="server"></asp:TextBox>
                    <span id="txtSizeTip" runat="server"></span>
                    <asp:ValidatorContainer Nullable="True" ID="ValidatorContainer6" runat="server"
                        ControlToValidate="txtSize" ContainerId="summary1">
                        <Validators>
                             <asp:InputNumberClientValidator ErrorMessage="字段大小应为数字。"  />
                        </Validators>
                    </asp:ValidatorContainer>
                </td>
            </tr>
            <tr id="defaultValue" style="display: none">
                <td class="textright" style="width:100px">
                    默认值
                </td>
                <td>
                    <asp:TextBox ID="txtDefaultValue" runat="server"></asp:TextBox>
                    <asp:DropDownList ID="dplDirectory" runat="server">
                        <asp:ListItem Value="0">水平</asp:ListItem>
                        <asp:ListItem Value="1">垂直</asp:ListItem>
                    </asp:DropDownList>
                    <asp:TextBox ID="txtNum" runat="server">0</asp:TextBox>
                    <asp:Button ID="btnSet" runat="server" Text="设 置" OnClick="btnSet_Click" 
                        OnClientClick="slectControl();" />
                    <span id="txtNumTip" runat="server"></span>
                    <asp:ValidatorContainer Nullable="True" ID="ValidatorContainer7" runat="server"
                        Description="选项数目,只能是数字" ControlToValidate="txtNum" ContainerId="summary1">
                        <Validators>
                            <asp:InputNumberClientValidator ErrorMessage="设置选项数目应为数字。" />
                        </Validators>
                    </asp:ValidatorContainer>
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
                                <td align="left">
                                    选项值 <asp:TextBox ID="txtValue" runat="server"></asp:TextBox>
                                    对应标题<asp:TextBox ID="txtTitle" runat="server"></asp:TextBox>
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
                <td class="textright" style="width:100px">
                    宽度
                </td>
                <td>
                    <asp:TextBox ID="txtWidth" runat="server">0</asp:TextBox>px <span id="txtWidthTip" runat="server"></span>
                    <asp:ValidatorContainer ID="ValidatorContainer8" runat="server" ControlToValidate="txtWidth"
                        ContainerId="summary1">
                        <Validators>
                            <asp:InputNumberClientValidator ErrorMessage="宽度应为数字。" />
                        </Validators>
                    </asp:ValidatorContainer>
                </td>
            </tr>
            <tr id="heightTD" style="display: none">
                <td class="textright" style="width:100px">
                    高度
                </td>
                <td>
                    <asp:TextBox ID="txtHeight" runat="server">0</asp:TextBox>px <span id="txtHeightTip" runat="server"></span>
                    <asp:ValidatorContainer ID="ValidatorContainer9" runat="server" ControlToValidate="txtHeight"
                        ContainerId="summary1">
                        <Validators>
                            <asp:InputNumberClientValidator ErrorMessage="高度应为数字。" />
                        </Validators>
                    </asp:ValidatorContainer>
                </td>
            </tr>
            <tr id="fileUrl" style="display: none">
                <td class="textright" style="width:100px">
                    默认值
                </td>
                <td>
                    <asp:TextBox ID="txtUrl" runat="server" Width="200px"></asp:TextBox> 
                </td>
            </tr>
            <tr id="multiLineValue" style="display: none">
                <td class="textright" style="width:100px">
                    默认值
                </td>
                <td>
                    <asp:TextBox ID="txtMultiLine" runat="server" TextMode="MultiLine" Height="70px" Width="300px"></asp:TextBox> 
                </td>
            </tr>
            <tr id="dateValue" style="display: none">
                <td class="textright" style="width:100px">
                    默认值
                </td>
                <td>
                    <asp:TextBox ID="txtDateDefaultValue" runat="server" class="Wdate" onFocus="WdatePicker({isShowClear:false,readOnly:true})"></asp:TextBox> 
                </td>
            </tr>
            <tr id="timeValue" style="display: none">
                <td class="textright" style="width:100px">
                    默认值
                </td>
                <td>
                    <asp:TextBox ID="txtTimeDefautValue" runat="server" Width="170px" class="Wdate" onFocus="WdatePicker({isShowClear:false,readOnly:true,dateFmt:'yyyy-MM-dd HH:mm:ss'})"></asp:TextBox> 
                </td>
            </tr>
            <tr id="pwdValue" style="display: none">
                <td class="textright" style="width:100px">
                    默认值
                </td>
                <td>
                    <asp:TextBox ID="txtPwd" runat="server" TextMode="Password"></asp:TextBox> 
                </td>
            </tr>
            <tr id="chkTitle" style="display: none">
                <td class="textright" style="width:100px">
                    对应标题
                </td>
                <td>
                    <asp:TextBox ID="txtChkTitle" runat="server"></asp:TextBox> 
                </td>
            </tr>
            <tr id="chkValue" style="display: none;">
                <td class="textright" style="width: 100px">
                    选项值
                </td>
                <td>
                    <asp:TextBox ID="txtChkValue" runat="server"></asp:TextBox>
                </td>
            </tr>
            <tr id="chkChecked" style="display: none">
                <td class="textright" style="width:100px">
                    默认选中
                </td>
                <td>
                    <asp:CheckBox ID="checkBox" runat="server" /> 
                </td>
                <td>
                </td>
            </tr>
            <tr>
                <td colspan="2" align="center">
                    <tordevik:Button ID="btnOk" runat="server" EnableClientValidate="true" Text="提 交" OnClick="btnOk_Click" 
                        cssclass="button"  />
                    &nbsp;
                    <tordevik:Button ID="btnBack" runat="server" Text="返 回" OnClick="btnBack_Click" 
                        cssclass="button"  />
                </td>
            </tr>
        </table>
    </div>
    <asp:ValidatorSummary ID="summary1" runat="server" />


<script type="text/javascript">

function slectControl(){

     var obj = document.getElementById('<%= dplControl.ClientID %>');
     var index = obj.selectedIndex; //序号，取当前选中选项的序号

    var val = obj.options[index].value;

    document.getElementById('multiLineValue').style.display="none";
    document.getElementById('dateValue').style.display="none";
    document.getElementById('timeValue').style.display="none";
    document.getElementById('pwdValue').style.display="none";
    document.getElementById('chkTitle').style.display="none";
    document.getElementById('chkChecked').style.display="none";

    if(val !="")
    {  switch(val)
        {
            case "SingleLineText":
                 
                document.getElementById('defaultValue').style.display='';
                document.getElementById('dataRows').style.display="none";
                document.getElementById('heightTD').style.display="none";
                document.getElementById('widthTD').style.display="none";
                document.getElementById('fileUrl').style.display="none";
                document.getElementById('FieldSize').style.display="";
                document.getElementById('chkValue').style.display="none";
                
                break;
                
            case "MultiLineText":
                document.getElementById('defaultValue').style.display='none';
                document.getElementById('dataRows').style.display="none";
                document.getElementById('heightTD').style.display="none";
                document.getElementById('widthTD').style.display="none";
                document.getElementById('fileUrl').style.display="none";
                document.getElementById('FieldSize').style.display="";
                document.getElementById('chkValue').style.display="none";
                document.getElementById('multiLineValue').style.display="";
             
                break;
                
            case "PassWordText":
                document.getElementById('defaultValue').style.display='';
                document.getElementById('dataRows').style.display="none";
                document.getElementById('heightTD').style.display="none";
                document.getElementById('widthTD').style.display="none";
                document.getElementById('fileUrl').style.display="none";
                document.getElementById('FieldSize').style.display="";
                document.getElementById('chkValue').style.display="none";
                document.getElementById('pwdValue').style.display="";
                
                break;
                
            case "CheckBox":
                document.getElementById('defaultValue').style.display='';
                document.getElementById('dataRows').style.display="none";
                document.getElementById('heightTD').style.display="none";
                document.getElementById('widthTD').style.display="none";
                document.getElementById('fileUrl').style.display="none";
                document.getElementById('FieldSize').style.display="none";
                document.getElementById('chkValue').style.display="";
                document.getElementById('chkTitle').style.display="";
                document.getElementById('chkChecked').style.display="";
                
                break;
                
            case "CheckBoxList":

               document.getElementById('defaultValue').style.display='';
               document.getElementById('dataRows').style.display="";
               document.getElementById('heightTD').style.display="none";
               document.getElementById('widthTD').style.display="none";
               document.getElementById('fileUrl').style.display="none";
               document.getElementById('FieldSize').style.display="none";
               document.getElementById('chkValue').style.display="none";

                break;
                
            case "RadioBoxList":

                document.getElementById('defaultValue').style.display='';
               document.getElementById('dataRows').style.display="";
               document.getElementById('heightTD').style.display="none";
               document.getElementById('widthTD').style.display="none";
               document.getElementById('fileUrl').style.display="none";
               document.getElementById('FieldSize').style.display="none";
              document.getElementById('chkValue').style.display="none";
                
                break;
                
            case "DropDownList":

               document.getElementById('defaultValue').style.display='';
               document.getElementById('dataRows').style.display="";
               document.getElementById('heightTD').style.display="none";
              document.getElementById('widthTD').style.display="none";
               document.getElementById('fileUrl').style.display="none";
               document.getElementById('FieldSize').style.display="none";
              document.getElementById('chkValue').style.display="none";
               
                break;
                
            case "ListBox":
                document.getElementById('defaultValue').style.display='none';
                document.getElementById('dataRows').style.display="";
                document.getElementById('heightTD').style.display="none";
                document.getElementById('widthTD').style.display="none";
                document.getElementById('fileUrl').style.display="none";
                document.getElementById('FieldSize').style.display="none";
                document.getElementById('chkValue').style.display="none";
                
                break;
                
            case "DateSelectBox":
                document.getElementById('defaultValue').style.display='';
                document.getElementById('dataRows').style.display="none";
                document.getElementById('heightTD').style.display="none";
                document.getElementById('widthTD').style.display="none";
                document.getElementById('fileUrl').style.display="none";
                document.getElementById('FieldSize').style.display="none";
                document.getElementById('chkValue').style.display="none";
                document.getElementById('dateValue').style.display="";
             
                break;
                
            case "TimeSelectBox":
                document.getElementById('defaultValue').style.display='';
                document.getElementById('dataRows').style.display="none";
                document.getElementById('heightTD').style.display="none";
                document.getElementById('widthTD').style.display="none";
                document.getElementById('fileUrl').style.display="none";
                document.getElementById('FieldSize').style.display="none";
                document.getElementById('chkValue').style.display="none";
                document.getElementById('timeValue').style.display="";

                break;
                
            case "EditorControl":
                document.getElementById('defaultValue').style.display='none';
                document.getElementById('dataRows').style.display="none";
                document.getElementById('heightTD').style.display="none";
                document.getElementById('widthTD').style.display="none";
                document.getElementById('fileUrl').style.display="none";
                document.getElementById('FieldSize').style.display="none";
                document.getElementById('chkValue').style.display="none";
                
                document.getElementById('heightTD').style.display="";
                document.getElementById('widthTD').style.display="";

                break;
                
            case "UploadFile":
               
                document.getElementById('FieldSize').style.display="";
                document.getElementById('dataRows').style.display="none";
                document.getElementById('heightTD').style.display="none";
                document.getElementById('widthTD').style.display="none";
                document.getElementById('fileUrl').style.display="";
                document.getElementById('chkValue').style.display="none";
                 
                break;
                
            case "UploadSelectFile":
            
                document.getElementById('FieldSize').style.display="";
                document.getElementById('dataRows').style.display="none";
                document.getElementById('heightTD').style.display="none";
                document.getElementById('widthTD').style.display="none";
                document.getElementById('fileUrl').style.display="";
                document.getElementById('chkValue').style.display="none";
                
                 
                break;
        }
            document.getElementById('defaultValue').style.display='';
            document.getElementById('summary1').style.display='';
            
    }
    else
    {   
        document.getElementById('defaultValue').style.display='none';
        document.getElementById('summary1').style.display='none';
    }
}
slectControl();
</script>
</asp:Content>
