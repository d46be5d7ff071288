<%@ Page Language="VB" MasterPageFile="../form.master" Title="无标题页" ValidateRequest="false"
    Inherits="Tordevik.Web.Manage.Users.adduser"  %>

<asp:Content ID="Content2" ContentPlaceHolderID="navigator" runat="Server">
    <div id="m_position">
        首页 &gt;<a href="list.aspx">用户管理</a> &gt; 新增用户
    </div>
</asp:Content>
<asp:Content ID="Content1" ContentPlaceHolderID="content" runat="Server">
    <div class="pnlContent">
        <table cellspacing="0" class="formwrap">
            <tr>
                <td class="textright" style="width: 100px">
                    用户名
                </td>
                <td>
                    <Tordevik:TextBox ID="txtUserName" runat="server">
                    </Tordevik:TextBox>
                    <span  id="txtUserNameTip" runat="server"></span>
                    <Tordevik:ValidatorContainer ID="ValidatorContainer1" runat="server" ContainerId="summary1"
                        Nullable="false" ControlToValidate="txtUserName">
                        <Validators>
                            <Tordevik:InputStringClientValidator ErrorMessage="用户名不能为空。" />
                            <Tordevik:AjaxClientValidator ErrorMessage="用户名已被占用" Url="../service/user.asmx/CheckUsernameIsExists"
                                Callback="func" BeforeAjaxCall="beforeAjaxCall" />
                        </Validators>
                    </Tordevik:ValidatorContainer>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    密码
                </td>
                <td>
                    <asp:TextBox ID="txtPassword" runat="server" TextMode="Password">
                    </asp:TextBox>
                    <span  id="txtPasswordTip" runat="server"></span>
                    <Tordevik:ValidatorContainer ID="ValidatorContainer2" runat="server" ContainerId="summary1"
                        Nullable="false" Description="请填写正确的密码" ControlToValidate="txtPassword">
                        <Validators>
                            <Tordevik:InputStringClientValidator ErrorMessage="密码不能为空。" />
                        </Validators>
                    </Tordevik:ValidatorContainer>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    确认密码
                </td>
                <td>
                    <asp:TextBox ID="txtRePassword" runat="server" TextMode="Password">
                    </asp:TextBox>
                    <span  id="txtRePasswordTip" runat="server"></span>
                    <Tordevik:ValidatorContainer ID="ValidatorContainer3" runat="server" ContainerId="summary1"
                        Description="确认密码" ControlToValidate="txtRePassword">
                        <Validators>
                            <Tordevik:CompareClientValidator DestinationId="txtPassword" ErrorMessage="请填写正确的确认密码" />
                        </Validators>
                    </Tordevik:ValidatorContainer>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    电子邮箱
                </td>
                <td>
                    <asp:TextBox ID="txtEmail" runat="server">
                    </asp:TextBox>
                    <span  id="txtEmailTip" runat="server"></span>
                    <Tordevik:ValidatorContainer ID="ValidatorContainer4" runat="server" ContainerId="summary1"
                        Nullable="true" ControlToValidate="txtEmail">
                        <Validators>
                            <Tordevik:InputStringClientValidator ErrorMessage="电子邮箱格式不正确。" Regex="^[a-zA-Z0-9_\\-]{1,}@[a-zA-Z0-9_\\-]{1,}\\.[a-zA-Z0-9_\\-.]{1,}$" />
                        </Validators>
                    </Tordevik:ValidatorContainer>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    安全电子邮箱
                </td>
                <td>
                    <asp:TextBox ID="txtSafeEmail" runat="server">
                    </asp:TextBox>
                    <span  id="txtSafeEmailTip" runat="server"></span>
                    <Tordevik:ValidatorContainer ID="ValidatorContainer5" runat="server" ContainerId="summary1"
                        Nullable="true" ControlToValidate="txtSafeEmail">
                        <Validators>
                            <Tordevik:InputStringClientValidator ErrorMessage="电子邮箱格式不正确。" Regex="^[a-zA-Z0-9_\\-]{1,}@[a-zA-Z0-9_\\-]{1,}\\.[a-zA-Z0-9_\\-.]{1,}$" />
                        </Validators>
                    </Tordevik:ValidatorContainer>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    密码问题
                </td>
                <td>
                    <asp:TextBox ID="txtPasswordQuestion" runat="server">
                    </asp:TextBox>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    密码答案
                </td>
                <td>
                    <asp:TextBox ID="txtPasswordAnswer" runat="server">
                    </asp:TextBox>
                </td>
            </tr>
            <tr>
                <td class="textright" style="width: 100px">
                    是否激活
                </td>
                <td>
                    <asp:RadioButtonList ID="rblIsApproved" runat="server" RepeatDirection="Horizontal"
                        RepeatLayout="Flow">
                        <asp:ListItem Value="0" Selected="True">是</asp:ListItem>
                        <asp:ListItem Value="1">否</asp:ListItem>
                    </asp:RadioButtonList>
                </td>
            </tr>
            <tr>
                <td align="center" colspan="2" class="submitWrap">
                    <Tordevik:Button ID="btnOk" runat="server" EnableClientValidate="true" Text="保 存" OnClick="btnOk_Click" />
                    &nbsp;<Tordevik:Button ID="btnBack" runat="server" OnClick="btnBack_Click" Text="返 回" />
                </td>
            </tr>
        </table>
    </div>
    <Tordevik:ValidatorSummary ID="summary1" runat="server" />
</asp:Content>
