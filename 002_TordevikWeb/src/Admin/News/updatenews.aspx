<%@ Page Title="无标题页" Language="vb" MasterPageFile="../form.master"
    AutoEventWireup="true" CodeBehind="updatenews.aspx.vb"
    Inherits="Tordevik.Web.Manage.News.updatenews" %>

<%@ Register Src="../UserControls/foot.ascx" TagPrefix="Public" TagName="Foot" %>
<%@ Register Assembly="System.Web.Extensions, Version=3.5.0.0, Culture=neutral, PublicKeyToken=31bf3856ad364e35"
    Namespace="System.Web.UI" TagPrefix="asp" %>
<%@ Register Assembly="AjaxControlToolkit" Namespace="AjaxControlToolkit" TagPrefix="asp" %>
<asp:Content ID="Content1" ContentPlaceHolderID="navigator" runat="server">
    首页 &gt;<asp:HyperLink
        ID="hyperLinkNewsList" runat="server">文章管理</asp:HyperLink>
    &gt; 修改文章
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="content" runat="server">

    <script type="text/javascript" src="../js/UploadFile.js"></script>

    <script type="text/javascript" src="../js/showModalDialog.js"></script>

    <script src="../../jscript/jquery.datepick.pack.js" type="text/javascript"></script>

    <script language="javascript" type="text/javascript">
        function getValueSource(objs) {
            $get("<%=txtSource.ClientID %>").value = objs.title;
        }

        function getValueAuthor(objs) {
            $get("<%=txtAuthor.ClientID %>").value = objs.title;
        }

        function isUser(objs) {
            if (objs.value == "3") {
                $("#trUser").show();
                $("#trScore").show();
                if ($get("<%=radMinScore.ClientID%>").checked == false) {
                    $("#trPaySorce").show();
                }
            }
            else if (objs.value == "2") {
            $("#trUser").hide();
            $("#trScore").show();
                if ($get("<%=radMinScore.ClientID%>").checked == false) {
                    $("#trPaySorce").show();
                }
            }
            else {
                $("#trUser").hide();
                $("#trScore").hide();
                if ($get("<%=radMinScore.ClientID%>").checked == false) {
                    $("#trPaySorce").hide();
                }

            }
        }

        $(document).ready(function() {
            var objs = {};
            if ($get("<%=rdpurView.ClientID %>" + "_0").checked) {
                objs["value"] = 0;
            }
            else if ($get("<%=rdpurView.ClientID %>" + "_1").checked) {
                objs["value"] = 1;
            }
            else if ($get("<%=rdpurView.ClientID %>" + "_2").checked) {
                objs["value"] = 2;
            }
            else if ($get("<%=rdpurView.ClientID %>" + "_3").checked) {
                objs["value"] = 3;
            }

            var objvalues = {};
            if ($get("<%=radNewsType.ClientID %>" + "_0").checked) {
                objvalues["value"] = 0;
            }
            else if ($get("<%=radNewsType.ClientID %>" + "_1").checked) {
                objvalues["value"] = 1;
            }

        });

        function selectTag() {
            SelectTagDialog();
        }

        function okTag(values) {
            if ($get("<%=txtTag.ClientID %>").value != "") {
                $get("<%=txtTag.ClientID %>").value += "," + values;
            }
            else {
                $get("<%=txtTag.ClientID %>").value = values;
            }
        }

        function okdyTemplate(values) {
            $get("<%=txtDyModel.ClientID %>").value = values;
        }
        function okTemplate(values) {
            $get("<%=txtSilenceModel.ClientID %>").value = values;
        }

        function okAuthor(values) {
            $get("<%=txtAuthor.ClientID %>").value = values;
        }

        function okSource(values) {
            $get("<%=txtSource.ClientID %>").value = values;
        }
         
    </script>

    <div id="pagemsg">
        <audio id="AlertTone">
            <source src="../images/empty.wav" type="audio/ogg" />
            <source src="../images/alert.ogg" type="audio/mpeg" />
        </audio>
    </div>
    <div class="addWrap addwrapTopWrap">
    <!-- 内容-->
            <div class="tableTabs">
                <div class="tableTab">
                    <a id="tableTab_1" href="javascript:void(0)" class="tableTab_curr">基本设置</a>
                    <a id="tableTab_2" href="javascript:void(0)">
<asp:Literal ID="litColumn" runat="server"></asp:Literal>
</a>
                    <a id="tableTab_3" href="javascript:void(0)">附加设置</a>
                    <a id="tableTab_4" href="javascript:void(0)">浏览设置</a>
                </div>
                <div id="first" class="tabsDiv ">
                    <table class="tab1" width="100%" border="0" cellpadding="0" cellspacing="0">
                        <tr>
                            <td class="textright" style="width: 100px">
                                文章类型：
                            </td>
                            <td>
                                <asp:RadioButtonList ID="radNewsType" runat="server" RepeatColumns="3" RepeatLayout="Flow">
                                    <asp:ListItem Value="0" OnClick="changeNewsContent(this)">标题文章&nbsp;</asp:ListItem>
                                    <asp:ListItem Value="1" OnClick="changeNewsContent(this)">普通文章&nbsp;</asp:ListItem>
                                </asp:RadioButtonList>
                            </td>
                        </tr>
                        <tr>
                            <td class="textright">
                                文章图片：
                            </td>
                            <td>
                                <asp:CheckBox ID="chkAllowPic" runat="server" onclick="changePictureState(this)"
                                    Text="图片文章" />
                                <span style="padding-left: 30px;">显示权重：
                                    <Tordevik:TextBox ID="txtShowOrder" runat="server" Style="text-align: right;" Text="0"
                                        Width="25px" ToolTip=""></Tordevik:TextBox>
                                </span><span id="txtShowOrderTip" runat="server"></span>
                                <Tordevik:ValidatorContainer ID="ValidatorContainer1" runat="server" ContainerId="sumSiteSetting"
                                    Description="按权重排序时，权重越大越靠前。" Nullable="False" ControlToValidate="txtShowOrder">
                                    <Tordevik:InputNumberClientValidator ErrorMessage="权重应为数字。" />
                                </Tordevik:ValidatorContainer>
                            </td>
                        </tr>
                        <tr style="display: <%=If(Operation_AddToSpecial, "", "none") %>">
                            <td class="textright">
                                所属专题：
                            </td>
                            <td>
                                <asp:HiddenField ID="HiddenFieldRelationSpecial" runat="server" />
                                <script type="text/javascript">
                                    var relationSpecialFieldId = "<%=HiddenFieldRelationSpecial.ClientID %>";
                                </script>
                            </td>
                        </tr>
                        <tr>
                            <td class="textright">
                                文章标题：
                            </td>
                            <td>
                                <Tordevik:TextBox ID="txtTitle" runat="server" MaxLength="100" Width="400px"></Tordevik:TextBox>
                                <span id="txtTitleTip" runat="server"></span>
                                <Tordevik:ValidatorContainer ID="ValidatorContainer19" runat="server" ContainerId="sumSiteSetting"
                                    Nullable="False" ControlToValidate="txtTitle">
                                    <Tordevik:InputStringClientValidator ErrorMessage="文章标题不能为空，长度在1-100个字符。" LowerBound="1" UpperBound="100" />
                                </Tordevik:ValidatorContainer>
                            </td>
                        </tr>
                        <tr>
                            <td class="textright">
                                副标题：
                            </td>
                            <td>
                                <Tordevik:TextBox ID="txtSubRTitle" runat="server" MaxLength="100" Width="400px"></Tordevik:TextBox>
                            </td>
                        </tr>
                        <tr>
                            <td class="textright">
                                外部连接：
                            </td>
                            <td>
                                <Tordevik:TextBox ID="txtOpenUrl" runat="server" Width="400px"></Tordevik:TextBox>
                            </td>
                        </tr>
                        <tr>
                            <td class="textright">
                                显示图片url：
                            </td>
                            <td>
                                <span>
                                <Tordevik:TextBox ID="txtImgUrl" runat="server" MaxLength="500" Text="" Width="400px"></Tordevik:TextBox>
                                <img id="txtImgUrlSelect" alt="选择文章图片" src="../images/s.gif"
                                    class="readBtn" onclick="showSelectFileDialog('<%=txtImgUrl.ClientID %>',okImg)" />
                            </span><span id="spanImageUrlUpload" style="display:none;">
                                <asp:FileUpload ID="FileUploadImage" runat="server" Width="400px" />
                            </span>
                            <asp:CheckBox ID="CheckBoxAutoReleaseThumbnails" runat="server" Text="自动生成缩略图" />
                                <script type="text/javascript">
        $(function() {
            if ($("#<%=chkAllowPic.ClientID %>").attr("checked")) {
                                        if ($("#<%=CheckBoxAutoReleaseThumbnails.ClientID %>").attr("checked") == false) {
                    $("#<%=CheckBoxAutoReleaseThumbnails.ClientID %>").attr("checked", true);
                }
            }
        });
                                </script>
                            </td>
                        </tr>
                        <tr id="tr_isAllowPicThumbnails" style="display: none;">
                            <td class="textright">
                                缩略图url：
                            </td>
                            <td>
                                <span>
                                <Tordevik:TextBox ID="txtThumbnails" runat="server" MaxLength="500" Text="" Width="400px"></Tordevik:TextBox>
                                <img id="txtThumbnailsSelect" alt="请选择图片。" src="../images/s.gif"
                                    class="readBtn" onclick="showSelectFileDialog('<%=txtThumbnails.ClientID %>',okThumbnails)" />
                            </span><span id="spanThumbnailsUpload" style="display:none;">
                                <asp:FileUpload ID="FileUploadThumbnails" runat="server" Width="400px" />
                                </span>
                            </td>
                        </tr>
                        <tr>
                            <td class="textright">
                                关键字：
                            </td>
                            <td>
                                <Tordevik:TextBox ID="txtTag" runat="server" MaxLength="100" Text="" Width="400px"></Tordevik:TextBox>
                            <img alt="请选择关键字。" src="../images/s.gif" class="readBtn" onclick="selectTag()" />
                            &nbsp;&nbsp;
                            <asp:CheckBox ID="chkRemeberTag" runat="server" />记忆
                            <div id="txtTagTip" runat="server" class="msgNone">
                                请填写关键字。例如："音乐,mp3,下载"，请使用英文半角逗号分隔各关键字，可以为空。
                            </div>
                            </td>
                        </tr>
                        <tr>
                            <td class="textright">
                                导读设置：
                            </td>
                            <td>
                                <asp:RadioButtonList ID="radSetIntro" runat="server" RepeatColumns="2" RepeatLayout="Flow">
                                    <asp:ListItem Selected="True" Value="0" OnClick="isAutoSet(this)">自动获取&nbsp;</asp:ListItem>
                                    <asp:ListItem Value="1" OnClick="isAutoSet(this)">手动填写&nbsp;</asp:ListItem>
                                </asp:RadioButtonList>
                                <span id="Div4" runat="server" class="msgNormal">请选择导读设置方式。自动获取将自动截取纯文本内容前两百字。 </span>
                            </td>
                        </tr>
                        <tr>
                            <td class="textright">
                                导读内容：
                            </td>
                            <td>
                                <Tordevik:TextBox ID="txtintro" runat="server" Height="45px" TextMode="MultiLine" Width="97%"></Tordevik:TextBox>
                            </td>
                        </tr>
                        <tr>
                            <td valign="top" class="textright" style="padding-top: 3px; padding-right: 5px;">
                                详细内容：
                            </td>
                            <td valign="top">
                                <asp:TextBox ID="FCKContent" runat="server" CssClass="ckeditor" TextMode="MultiLine"
                                    Height="500px" Width="100%"></asp:TextBox>
                            </td>
                        </tr>
                        <tr>
                            <td class="textright">
                                作者：
                            </td>
                            <td>
                                <Tordevik:TextBox ID="txtAuthor" runat="server" Text="" MaxLength="50"></Tordevik:TextBox>
                                &nbsp;&nbsp;
                                <asp:CheckBox ID="chkRemeberAuthor" runat="server" Text="记忆" />
                            &nbsp;&nbsp;来源:<Tordevik:TextBox ID="txtSource" runat="server" Text="" MaxLength="30"></Tordevik:TextBox>
                                &nbsp;&nbsp;
                                <asp:CheckBox ID="chkRemeberSource" runat="server" Text="记忆" />
                            </td>
                        </tr>
                        <tr style="display: none">
                            <td class="textright">
                                文章属性：
                            </td>
                            <td>
                                <asp:CheckBoxList ID="chkProList" runat="server" RepeatLayout="Flow" RepeatDirection="Horizontal"
                                    DataTextField="PropertyName" DataValueField="PropertyName">
                                </asp:CheckBoxList>
                            </td>
                        </tr>
                        <tr>
                            <td class="textright">
                                关键词：
                            </td>
                            <td>
                                <Tordevik:TextBox ID="txtMetaKey" runat="server" Text="" Width="97%" MaxLength="120"></Tordevik:TextBox>
                            </td>
                        </tr>
                        <tr>
                            <td class="textright">
                                摘要：
                            </td>
                            <td>
                                <Tordevik:TextBox ID="txtMetaDis" runat="server" Height="45px" MaxLength="500" Text=""
                                    TextMode="MultiLine" Width="97%"></Tordevik:TextBox>
                            </td>
                        </tr>
                        <tr>
                            <td class="textright">
                                状态：
                            </td>
                            <td>
                                <asp:RadioButtonList ID="RadState" runat="server" RepeatColumns="3" RepeatLayout="Flow">
                                    <asp:ListItem Value="1">内容草稿&nbsp;</asp:ListItem>
                                    <asp:ListItem Value="2">等待审核&nbsp;</asp:ListItem>
                                    <asp:ListItem Selected="True" Value="3">审核通过&nbsp;</asp:ListItem>
                                </asp:RadioButtonList>
                            </td>
                        </tr>
                        <tr>
                            <td class="textright">
                                允许评论：
                            </td>
                            <td>
                                <asp:RadioButtonList ID="radLstAllowComment" runat="server" RepeatColumns="2" RepeatLayout="Flow">
                                    <asp:ListItem Selected="True" Value="1">是</asp:ListItem>
                                    <asp:ListItem Value="0">否</asp:ListItem>
                                </asp:RadioButtonList>
                            </td>
                        </tr>
                        <tr>
                            <td class="textright">
                                评论需审核：
                            </td>
                            <td>
                                <asp:RadioButtonList ID="RadioButtonListCommentRequireAudit" runat="server" RepeatColumns="2" RepeatLayout="Flow">
                                    <asp:ListItem Value="1">是</asp:ListItem>
                                    <asp:ListItem Selected="True" Value="0">否</asp:ListItem>
                                </asp:RadioButtonList>
                            </td>
                        </tr>
                        <tr style="text-align: left;">
                            <td class="textright">
                                浏览方式：
                            </td>
                            <td>
                                <asp:RadioButtonList ID="radLstView" runat="server" RepeatColumns="2" RepeatLayout="Flow">
                                    <asp:ListItem>静态浏览&nbsp;&nbsp;</asp:ListItem>
                                    <asp:ListItem Selected="True">动态浏览&nbsp;&nbsp;</asp:ListItem>
                                </asp:RadioButtonList>
                            </td>
                        </tr>
                        <tr style="text-align: left;">
                            <td class="textright">
                                动态模板：
                            </td>
                            <td>
                                <Tordevik:TextBox ID="txtDyModel" runat="server" Text="" Width="250px"></Tordevik:TextBox>
                                <img id="txtDyModelSelect" alt="请选择动态模板。" src="../images/s.gif" class="readBtn" onclick="ShowSelectDytemplateDialog()" />
                            </td>
                        </tr>
                        <tr style="text-align: left;">
                            <td class="textright">
                                静态模板：
                            </td>
                            <td>
                                <Tordevik:TextBox ID="txtSilenceModel" runat="server" Text="" Width="250px"></Tordevik:TextBox>
                                <img id="txtSilenceModelSelect" alt="请选择静态模板。" src="../images/s.gif" class="readBtn" onclick="showSelectTemplateDlog()" />
                            </td>
                        </tr>
                        <tr style="text-align: left;">
                            <td class="textright">
                                总点击数：
                            </td>
                            <td>
                                <Tordevik:TextBox ID="txtAllCount" runat="server" Text="0" Width="100px"></Tordevik:TextBox>
                            <span id="txtAllCountTip" runat="server">
                                <Tordevik:ValidatorContainer ID="ValidatorContainer3" runat="server" ContainerId="sumSiteSetting" Nullable="False" ControlToValidate="txtAllCount">
                                    <Tordevik:InputNumberClientValidator ErrorMessage="点击数应为数字。"></Tordevik:InputNumberClientValidator>
                                </Tordevik:ValidatorContainer>
                            </span>
                            </td>
                        </tr>
                        <tr style="text-align: left;">
                            <td class="textright">
                                当天点击数：
                            </td>
                            <td>
                                <Tordevik:TextBox ID="txtDayCount" runat="server" Text="0" Width="100px"></Tordevik:TextBox>
                            <span id="txtDayCountTip" runat="server">
                                <Tordevik:ValidatorContainer ID="ValidatorContainer4" runat="server" ContainerId="sumSiteSetting" Nullable="False" ControlToValidate="txtDayCount">
                                    <Tordevik:InputNumberClientValidator ErrorMessage="点击数应为数字。"></Tordevik:InputNumberClientValidator>
                                </Tordevik:ValidatorContainer>
                            </span>
                            </td>
                        </tr>
                        <tr style="text-align: left;">
                            <td class="textright">
                                本周点击数：
                            </td>
                            <td>
                                <Tordevik:TextBox ID="txtWeekCount" runat="server" Text="0" Width="100px"></Tordevik:TextBox>
                            <span id="txtWeekCountTip" runat="server">
                                <Tordevik:ValidatorContainer ID="ValidatorContainer5" runat="server" ContainerId="sumSiteSetting" Nullable="False" ControlToValidate="txtWeekCount">
                                    <Tordevik:InputNumberClientValidator ErrorMessage="点击数应为数字。"></Tordevik:InputNumberClientValidator>
                                </Tordevik:ValidatorContainer>
                            </span>
                            </td>
                        </tr>
                        <tr style="text-align: left;">
                            <td class="textright">
                                本月点击数：
                            </td>
                            <td>
                                <Tordevik:TextBox ID="txtMonthCount" runat="server" Text="0" Width="100px"></Tordevik:TextBox>
                            <span id="txtMonthCountTip" runat="server">
                                <Tordevik:ValidatorContainer ID="ValidatorContainer6" runat="server" ContainerId="sumSiteSetting" Nullable="False" ControlToValidate="txtMonthCount">
                                    <Tordevik:InputNumberClientValidator ErrorMessage="点击数应为数字。"></Tordevik:InputNumberClientValidator>
                                </Tordevik:ValidatorContainer>
                            </span>
                            </td>
                        </tr>
                    </table>
                </div>
                <div id="second" class="tabsDiv none">
                    <table width="100%" border="0" cellpadding="0" cellspacing="0" class="tab2">
                        <tr>
                            <td class="textright" style="width: 100px">
                                浏览权限：
                            </td>
                            <td>
                                <asp:RadioButtonList ID="rdpurView" runat="server" RepeatLayout="Flow" RepeatColumns="4">
                                    <asp:ListItem Value="0" Selected="true" onclick="isUser(this)">继承栏目设置&nbsp;&nbsp;</asp:ListItem>
                                    <asp:ListItem Value="1" onclick="isUser(this)">开放浏览&nbsp;&nbsp;</asp:ListItem>
                                    <asp:ListItem Value="2" onclick="isUser(this)">登录浏览&nbsp;&nbsp;</asp:ListItem>
                                    <asp:ListItem Value="3" onclick="isUser(this)">指定用户组&nbsp;&nbsp;</asp:ListItem>
                                </asp:RadioButtonList>
                            <div id="Div9" runat="server" class="msgNone">
                                开放浏览表示允许任何访问网站的游客浏览。 登陆浏览表示需要登陆后才能浏览。 指定用户组表示需要符合管理员设置的用户组才可浏览。
                            </div>
                            </td>
                        </tr>
                        <tr id="trUser" style="display: none;">
                            <td class="textright">
                                指定用户组：
                            </td>
                            <td>
                                <asp:CheckBoxList ID="chkLstUser" runat="server" RepeatLayout="Flow" RepeatColumns="4"
                                    DataTextField="RoleName" DataValueField="RoleId">
                                </asp:CheckBoxList>
                            </td>
                        </tr>
                        <tr id="trScore" style="display: none">
                            <td class="textright">
                                最低积分：
                            </td>
                            <td>
                                <asp:RadioButton ID="radMinScore" runat="server" GroupName="charge" onclick="nopaytr()"
                                    Checked="True" />需要达到积分类型为
                            <asp:DropDownList ID="drpScoreMin" runat="server" ToolTip="请选择浏览文章积分下限积分类型。">
                            </asp:DropDownList>
                            的积分，
                            <asp:TextBox ID="txtMinScore" Width="30px" runat="server">0</asp:TextBox>
                            单位才能阅读
                            <br />
                            <asp:RadioButton ID="radOnce" runat="server" GroupName="charge" onclick="noRepeat()" />一次性收费<br />
                            <asp:RadioButton ID="radRepeat" runat="server" GroupName="charge" onclick="yesRepeat()" />重复收费
                            <br />
                            <div id="payForType" style="display: none; padding-left: 10px;">
                                <asp:RadioButton ID="radHours" runat="server" GroupName="charge2" Checked="True" />间隔上一次收费后，每<asp:TextBox ID="txtHours" runat="server" Width="30px">0</asp:TextBox>小时收费一次<br />
                                <asp:RadioButton ID="radRead" runat="server" GroupName="charge2" />会员阅读同一文章，每<asp:TextBox ID="txtTimes" runat="server" Width="30px">0</asp:TextBox>次收费一次<br />
                                <asp:RadioButton ID="radAll" runat="server" GroupName="charge2" />上述两者同时满足收费一次<br />
                                <asp:RadioButton ID="radOnceOk" runat="server" GroupName="charge2" />
                            </div>
                                <script type="text/javascript">
                                function valTxt() {
                                    var reg = /^\d+$/;
                                    if (!reg.test($get("<%=txtHours.ClientID %>").value)) {
                                        return false;
                                    }
                                    if (!reg.test($get("<%=txtTimes.ClientID %>").value)) {
                                        return false;
                                    }
                                    if (!reg.test($get("<%=txtMinScore.ClientID %>").value)) {
                                        return false;
                                    }
                                    return true;
                                }
                                </script>
                            <div id="txtHoursTip" runat="server">
                                <Tordevik:ValidatorContainer ID="ValidatorContainer17" runat="server" ContainerId="sumSiteSetting" ControlToValidate="txtHours">
                                    <Tordevik:CustomClientValidator ErrorMessage="浏览费率设置有错误，请检查重新填写。" ClientFunction="valTxt" />
                                </Tordevik:ValidatorContainer>
                            </div>
                            </td>
                        </tr>
                        <tr id="trPaySorce" style="display: none">
                            <td class="textright">
                                收费积分：
                            </td>
                            <td>
                                <asp:DropDownList ID="drpSpendScore" runat="server" ToolTip="选择收费积分类型。">
                                </asp:DropDownList>
                            的积分，<asp:TextBox ID="txtSpendScore" Width="30px" runat="server">0</asp:TextBox>
                            单位<span id="txtSpendScoreTip" runat="server">
                                <Tordevik:ValidatorContainer ID="ValidatorContainer2" runat="server" ContainerId="sumSiteSetting" ControlToValidate="txtSpendScore">
                                    <Tordevik:InputNumberClientValidator ErrorMessage="积分应为数字。"></Tordevik:InputNumberClientValidator>
                                </Tordevik:ValidatorContainer>
                            </span>
                        </td>
                    </tr>
                </table>
            </div>
            <div id="fourth" class="tabsDiv ">
                <asp:Literal ID="litCue" runat="server"></asp:Literal>
                <asp:Repeater ID="RepeaterCustomFields" runat="server">
                    <HeaderTemplate>
                        <table width="100%" border="0" cellpadding="0" cellspacing="0" class="tab1">
                    </HeaderTemplate>
                    <ItemTemplate>
                        <tr>
                            <td class="textright" style="width:100px">
                                <asp:Literal ID="LiteralCustomFieldLabel" runat="server"></asp:Literal>
                            </td>
                            <td>
                                <asp:Literal ID="LiteralCustomFieldControl" runat="server"></asp:Literal>
                            </td>
                        </tr>
                    </ItemTemplate>
                    <FooterTemplate>
                        </table>
                    </FooterTemplate>
                </asp:Repeater>
            </div>
        </div>
        <div class="submitWrap">
            <Tordevik:Button ID="btnSave" runat="server" EnableClientValidate="true" Text="提 交" OnClick="btnSave_Click" />
            <Tordevik:Button ID="btnBack" runat="server" EnableClientValidate="false" Text="返 回" OnClick="btnBack_Click" />
        </div>
        <Tordevik:ValidatorSummary ID="sumSiteSetting" runat="server" />
    </div>
    <asp:HiddenField ID="hiddenFieldSpecialID" runat="server" />
      <script type="text/javascript">
          $(function() {
              changePictureState($get("<%=chkAllowPic.ClientID %>"));
          });
    </script>
</asp:Content>
