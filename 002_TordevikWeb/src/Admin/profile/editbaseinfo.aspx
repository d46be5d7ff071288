<%@ Page Title="无标题页" Language="vb" AutoEventWireup="false" MasterPageFile="../form.master" CodeBehind="editbaseinfo.aspx.vb" Inherits="Tordevik.Web.Manage.profile.editbaseinfo" %>

<asp:Content ID="Content1" ContentPlaceHolderID="navigator" runat="server">
    💯系统管理 » 帐户管理 » 基本信息
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="content" runat="server">
    <div style="padding: 0px 20px 20px 20px">
        <table class="table_form">
            <tr>
                <th colspan="3" style="padding-left: 15px">
                    <b>基本信息</b>
                </th>
            </tr>            
            <tr>
                <td class="textright" style="width: 100px">
                    用户名
                </td>
                <td style="width: 30%">
                  <asp:Label runat="server" ID="txtUserName" Text="" />
                </td>              
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    电子邮箱
                </td>
                <td style="width: 30%">
                    <asp:TextBox runat="server" ID="txtEmail" />
                </td>
                <td>
                  <div runat="server" ID="txtEmailTip">
                    </div>
                    <Tordevik:ValidatorContainer runat="server" ID="ValidatorContainer5" ContainerId="summary1" Description="安全电子邮箱" ControlToValidate="txtEmail">
                        <Tordevik:InputStringClientValidator ErrorMessage="请填写正确的安全电子邮箱" Regex="^[a-zA-Z0-9_\\-]{1,}@[a-zA-Z0-9_\\-]{1,}\\.[a-zA-Z0-9_\\-.]{1,}$" />
                    </Tordevik:ValidatorContainer>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    是否激活
                </td>
                <td>
                    <asp:RadioButtonList runat="server" ID="rblIsApproved"
                        RepeatDirection="Horizontal" RepeatLayout="Flow" Width="150px">
                        <asp:ListItem Value="0">是</asp:ListItem>
                        <asp:ListItem Value="1">否</asp:ListItem>
                    </asp:RadioButtonList>
                </td>
            </tr>                       
            <tr>
                <td class="textright" style="width: 100px">
                    是否锁定
                </td>
                <td>
                    <asp:RadioButtonList runat="server" ID="rblIsLockedOut"
                        RepeatDirection="Horizontal" RepeatLayout="Flow" Width="150px">
                         <asp:ListItem Value="0">是</asp:ListItem>
                        <asp:ListItem Value="1">否</asp:ListItem>
                    </asp:RadioButtonList>
                </td>
            </tr>           
            <tr>
                <td class="textright" style="width: 100px">
                    &nbsp;
                </td>
                <td>
                    <Tordevik:Button runat="server" ID="btnOk" Text="提 交" EnableClientValidate="True" OnClick="btnOk_Click" />&nbsp;
                    <asp:Button runat="server" ID="btnBack" Text="返 回" OnClick="btnBack_Click" />
                </td>
            </tr>
        </table>
    </div>
    <Tordevik:ValidatorSummary runat="server" ID="summary1" />
</asp:Content>
