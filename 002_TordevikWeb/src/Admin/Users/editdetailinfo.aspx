<%@ Page Title="无标题页" Language="VB" MasterPageFile="../form.master" AutoEventWireup="false"
    CodeBehind="editdetailinfo.aspx.vb" Inherits="Tordevik.Web.Manage.Users.editdetailinfo" %>

<asp:content id="Content2" contentplaceholderid="navigator" runat="server">
    <div id="m_position">
        首页 &gt;<a href="list.aspx">用户管理</a> &gt; 修改用户
    </div>
    <div class="m_insidemenu">
        <a href="editbaseinfo.aspx?userId=<%= GetInt("userId", 0)%>">修改基本信息</a> <a href="editsafeinfo.aspx?userId=<%= GetInt("userId", 0)%>">
            修改安全信息</a> <a style="background-color: #B1E8D2; border: 1px solid #99B4C0;" href="editdetailinfo.aspx?userId=<%= GetInt("userId", 0)%>">
                修改详细信息</a> <a href="editcontactinfo.aspx?userId=<%= GetInt("userId", 0)%>">修改联系信息</a>
        <a href="editscore.aspx?userId=<%= GetInt("userId", 0)%>">修改积分信息</a>
    </div>
</asp:content>
<asp:content id="Content1" contentplaceholderid="content" runat="server">
    <div id="div2">
        <table class="border" style="width: 850px">
            <tr>
                <td class="textright" style="height: 25px; width: 100px">
                    用户昵称
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtNickname"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    真实姓名
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtRealName"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    性别
                </td>
                <td>
                    <asp:RadioButtonList ID="rblSex" runat="server" RepeatDirection="Horizontal" RepeatLayout="Flow">
                        <asp:ListItem Value="0" Text="男"></asp:ListItem>
                        <asp:ListItem Value="1" Text="女"></asp:ListItem>
                        <asp:ListItem Value="2" Selected="True" Text="保密"></asp:ListItem>
                    </asp:RadioButtonList>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    证件类型
                </td>
                <td>
                    <asp:DropDownList ID="dplIDType" runat="server" Width="100px">
                        <asp:ListItem Value="1" Text="身份证"></asp:ListItem>
                        <asp:ListItem Value="2" Text="军官证"></asp:ListItem>
                        <asp:ListItem Value="3" Text="学生证"></asp:ListItem>
                        <asp:ListItem Value="4" Text="其他"></asp:ListItem>
                    </asp:DropDownList>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    证件号码
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtIDCard"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    爱好
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtHobbies"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    学历
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtEducation"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    毕业学校
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtLastSchool"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    政治面貌
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtPoliticalParties"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    职业
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtJob"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    民族
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtNation"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    籍贯
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtNativePlace"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    出生日期
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtBirthDate" onFocus="WdatePicker({isShowClear:false,readOnly:true})"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    头像地址
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtAvatarUrl"></asp:TextBox>
                    <asp:DropDownList runat="server" ID="dplPic" Width="180px" onchange="selectpic()">
                    </asp:DropDownList>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    头像大小
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtAvatarWidth" Width="30px" Text="0"></asp:TextBox>px *
                    <asp:TextBox runat="server" ID="txtAvatarHeight" Width="30px" Text="0"></asp:TextBox>px
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    性格类型
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtCharacter" TextMode="MultiLine" Rows="4" Columns="50"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    自我介绍
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtIntroduction" TextMode="MultiLine" Rows="4" Columns="50"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    是否设置个性签名
                </td>
                <td>
                    <asp:RadioButtonList ID="rblSignStatus" runat="server" RepeatDirection="Horizontal"
                        RepeatLayout="Flow" onclick="showsign()">
                        <asp:ListItem Value="0" Selected="True" Text="是"></asp:ListItem>
                        <asp:ListItem Value="1" Text="否"></asp:ListItem>
                    </asp:RadioButtonList>
                </td>
            </tr>
            <tr id="isSign">
                <td class="textright" style="width: 100px">
                    个性签名内容
                </td>
                <td>
                    <asp:TextBox runat="server" ID="txtSignature" TextMode="MultiLine" Rows="4" Columns="50"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td align="center" colspan="3">
                    <Tordevik:Button ID="btnOk" runat="server" Text="提 交" EnableClientValidate="True" OnClick="btnOk_Click">
                    </Tordevik:Button>
                    &nbsp;
                    <asp:Button runat="server" ID="btnBack" Text="返 回" OnClick="btnBack_Click" />
                </td>
            </tr>
        </table>
    </div>
    <Tordevik:ValidatorSummary ID="summary1" runat="server" />

    <script language="javascript" type="text/javascript">
    function showsign()
    {
    var sign =  $get("isSign");
    var table = $get("<%= rblSignStatus.ClientID %>");    
    for(i=0; i<table.rows.length; i++)
    {   
        arr = table.rows[i].getElementsByTagName("input");
                    
        if(arr[0].checked)
        {
            if(arr[0].value == 0)
                sign.style.display="block";
            else
            {
                sign.style.display="none";                
            }                                                 
        }        
    }
    }
    function selectpic()
    {
    obj=$get("<%=dplPic.ClientID%>");    
    $get("<%=txtAvatarUrl.ClientID%>").value = obj.options[obj.selectedIndex].value;
    }
    </script>

</asp:content>
