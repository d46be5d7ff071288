<%@ Page Language="VB" MasterPageFile="../form.master"  AutoEventWireup="false" Inherits="Tordevik.Web.Manage.profile.editdetailinfo" title="无标题页" %>
<asp:Content ID="Content1" ContentPlaceHolderID="navigator" runat="server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="content" runat="server">
<div>
    <table cellpadding="0" cellspacing="0" style="text-align: left">
            <tr>
                <td class="textright" style="width: 100px">
                    昵称
                </td>
                <td>
                    <asp:TextBox ID="txtNickname" runat="server"></asp:TextBox>
                </td>
                 
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    真实姓名
                </td>
                <td>
                    <asp:TextBox ID="txtRealName" runat="server"></asp:TextBox>
                </td>
                
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    性别
                </td>
                <td>
                    <asp:RadioButtonList ID="rblSex" runat="server" Width="150px" RepeatDirection="Horizontal" RepeatLayout="Flow">
                        <asp:ListItem Value="0">男</asp:ListItem>
                        <asp:ListItem Value="1">女</asp:ListItem>
                        <asp:ListItem Selected="True" Value="2">保密</asp:ListItem>
                    </asp:RadioButtonList>
                </td>
                
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    证件类型
                </td>
                <td>
                    <asp:DropDownList ID="dplIDType" runat="server" Width="100px">
                        <asp:ListItem Value="1">身份证</asp:ListItem>
                        <asp:ListItem Value="2">军官证</asp:ListItem>
                        <asp:ListItem Value="3">学生证</asp:ListItem>
                        <asp:ListItem Value="4">其他</asp:ListItem>
                    </asp:DropDownList>
                </td>
                
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    证件号码
                </td>
                <td>
                    <asp:TextBox ID="txtIDCard" runat="server"></asp:TextBox>
                </td>
                
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    爱好
                </td>
                <td>
                    <asp:TextBox ID="txtHobbies" runat="server"></asp:TextBox>
                </td>
                 
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    学历
                </td>
                <td>
                    <asp:TextBox ID="txtEducation" runat="server"></asp:TextBox>
                </td>
                
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    毕业学校
                </td>
                <td>
                    <asp:TextBox ID="txtLastSchool" runat="server"></asp:TextBox>
                </td>
                
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    政治面貌
                </td>
                <td>
                    <asp:TextBox ID="txtPoliticalParties" runat="server"></asp:TextBox>
                </td>
                
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    职业
                </td>
                <td>
                    <asp:TextBox ID="txtJob" runat="server"></asp:TextBox>
                </td>
                
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    民族
                </td>
                <td>
                    <asp:TextBox ID="txtNation" runat="server"></asp:TextBox>
                </td>
                
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    籍贯
                </td>
                <td>
                    <asp:TextBox ID="txtNativePlace" runat="server"></asp:TextBox>
                </td>
                
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    出生日期
                </td>
                <td>
                    <asp:TextBox ID="txtBirthDate" onFocus="WdatePicker({isShowClear:false,readOnly:true})" runat="server"></asp:TextBox>
                </td>
               
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    头像地址
                </td>
                <td>
                    <asp:TextBox ID="txtAvatarUrl" runat="server"></asp:TextBox>
                    <asp:DropDownList ID="dplPic" runat="server" Width="180px" onchange="selectpic()">
                    </asp:DropDownList>
                </td>
                
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    头像大小
                </td>
                <td>
                    <asp:TextBox ID="txtAvatarWidth" runat="server" Width="30px">0</asp:TextBox>px * <asp:TextBox ID="txtAvatarHeight" runat="server" Width="30px">0</asp:TextBox>px</td>
              
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    性格类型
                </td>
                <td>
                    <asp:TextBox ID="txtCharacter" runat="server" TextMode="MultiLine" Rows="4" Columns="30"></asp:TextBox>
                </td>
                
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    自我介绍
                </td>
                <td>
                    <asp:TextBox ID="txtIntroduction" runat="server" TextMode="MultiLine" Rows="4" Columns="30"></asp:TextBox>
                </td>
                 
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    是否设置了个性签名
                </td>
                <td>
                    <asp:RadioButtonList ID="rblSignStatus" runat="server" Width="150px" RepeatDirection="Horizontal" RepeatLayout="Flow" onclick="showsign()">
                        <asp:ListItem Selected="True" Value="0">是</asp:ListItem>
                        <asp:ListItem Value="1">否</asp:ListItem>
                    </asp:RadioButtonList>
                </td>
                 
            </tr>
            <tr id="isSign" runat="server">
                <td class="textright" style="width: 100px">
                    个性签名内容
                </td>
                <td>
                    <asp:TextBox ID="txtSignature" runat="server" TextMode="MultiLine" Rows="4" Columns="30"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td align="center" colspan="2">
                    <controls:button id="btnOk" runat="server" text="提 交" enableclientvalidate="true" OnClick="btnOk_Click">
                    </controls:button>
                    &nbsp;
                    <asp:button id="btnBack" runat="server" text="返 回" OnClick="btnBack_Click" />
                </td>
            </tr>
        </table>
    </div>
    <controls:validatorsummary id="summary1" runat="server">
    </controls:validatorsummary>

    <script language="javascript" type="text/javascript">
    function showsign()
    {
    var sign =  $get("<%=isSign.ClientID %>");
    var table = $get("<%=rblSignStatus.ClientID %>");
    var obj = $get("<%=dplPic.ClientID %>");
    $get("<%=txtAvatarUrl.ClientID %>").value = obj.options[obj.selectedIndex].value;
    }
    </script>

</asp:Content>
