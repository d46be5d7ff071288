<%@ Page Language="vb" MasterPageFile="../form.master" Title="无标题页"
    Inherits="Tordevik.Web.Manage.Advertisement.updatead" %>

<%@ Register Src="../UserControls/foot.ascx" TagName="foot" TagPrefix="uc1" %>
<%@ Register Assembly="Tordevik.Control" Namespace="Tordevik.Control" TagPrefix="Template" %>
<%@ Register Assembly="Tordevik.Control" Namespace="Tordevik.Control.Validator" TagPrefix="Template" %>
<asp:Content ID="Content1" ContentPlaceHolderID="navigator" runat="Server">
    首页 &gt;<a href="adlist.aspx">广告管理</a>&gt; 修改广告
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="content" runat="server">

    <script src="../../js/cms.js" type="text/javascript"></script>

    <script type="text/javascript">

        var guids = "";

        function selectDataCallBack() {
            var guids = Tordevik.Select.getTreeIDArray("tblAdPosition", true, true);
            $("#<%=valPosition.ClientID%>").val(guids);
        }

        function showADPostion() {
            showSelectAdPostion('选择广告位', 'okPosition', "", "", $get("<%=hidSiteID.ClientID%>"));
        }
        function okPosition(data) {
            guids = "";
            if (data) {
                for (var i = 0; i < data.length; i++) {
                    var obj = {};
                    obj = data[i];
                    guids += obj.Id + ',';
                }
            }
        }
    </script>

    <div class="iFrameDivBody" id="showCostRange">
        <div class="bodysetting">
            <div class="textSetting">
            <table border="0" align="center" cellpadding="0" cellspacing="1" class="tabForm1" width="100%">
            <thead>
                <tr>
                    <th colspan="2">
                        基本信息
                    </th>
                </tr>
            </thead>
            <tr>
                <td width="13%" class="textright">
                    广告名称
                </td>
                <td>
                    <Template:TextBox ID="txtName" runat="server" Width="502px" MaxLength="50"></Template:TextBox><asp:HiddenField ID="HiddenFieldAdsType" runat="server" />
                    <span id="txtNameTip" runat="server"></span>
                    <Template:ValidatorContainer ID="ValidatorContainer1" runat="server" ControlToValidate="txtName"
                        Nullable="false" ContainerId="sumSiteSetting">
                        <Template:InputStringClientValidator ErrorMessage="广告名称不能为空。" />
                    </Template:ValidatorContainer>
                </td>
            </tr>
            <tr adstype="1" style="display: none">
                <td width="13%" class="textright">
                    图片地址
                </td>
                <td>
                    <Template:TextBox ID="TextBoxType1ImageUrl" runat="server" Width="400px"></Template:TextBox>
                    <img alt="点击上传或选择图片" src="../images/s.gif" class="readBtn" onclick="selectImageFile('<%=TextBoxType1ImageUrl.ClientID %>')" />
                </td>
            </tr>
            <tr adstype="1" style="display: none">
                <td width="13%" class="textright">
                    图片尺寸
                </td>
                <td>
                    宽度：<Template:TextBox ID="TextBoxType1Width" runat="server"
                        Width="120px"></Template:TextBox>
                    高度：<Template:TextBox ID="TextBoxType1Height" runat="server"
                        Width="120px"></Template:TextBox>
                </td>
            </tr>
            <tr adstype="1" style="display: none">
                <td width="13%" class="textright">
                    链接地址
                </td>
                <td>
                    <Template:TextBox ID="TextBoxType1LinkUrl" runat="server" Width="400px"></Template:TextBox>
                </td>
            </tr>
            <tr adstype="1" style="display: none">
                <td width="13%" class="textright">
                    链接目标
                </td>
                <td>
                    <asp:RadioButtonList ID="RadioButtonListType1Target" runat="server" RepeatDirection="Horizontal"
                        RepeatLayout="Flow">
                        <asp:ListItem Value="">当前窗口</asp:ListItem>
                        <asp:ListItem Selected="True" Value="_blank">新窗口</asp:ListItem>
                    </asp:RadioButtonList>
                </td>
            </tr>
            <tr adstype="1" style="display: none">
                <td width="13%" class="textright">
                    链接提示
                </td>
                <td>
                    <Template:TextBox ID="TextBoxType1Tooltip" runat="server" Width="400px"></Template:TextBox>
                    <div id="TextBoxType1TooltipTip" runat="server">
                        当鼠标移动到链接上方显示的文字
                    </div>
                </td>
            </tr>
            <tr adstype="1" style="display: none">
                <td width="13%" class="textright">
                    点击统计
                </td>
                <td>
                    <asp:RadioButtonList ID="RadioButtonListType1EnableClickStat" runat="server" RepeatDirection="Horizontal"
                        RepeatLayout="Flow">
                        <asp:ListItem Selected="True" Value="1">统计点击次数</asp:ListItem>
                        <asp:ListItem Value="0">不统计点击次数</asp:ListItem>
                    </asp:RadioButtonList>
                </td>
            </tr>
            <tr adstype="2" style="display: none">
                <td width="13%" class="textright">
                    Flash地址
                </td>
                <td>
                    <Template:TextBox ID="TextBoxType2FlashUrl" runat="server" Width="400px"></Template:TextBox>
                    <img alt="点击上传或选择Flash媒体" src="../images/s.gif" class="readBtn" onclick="selectImageFile('<%=TextBoxType2FlashUrl.ClientID %>')" />
                </td>
            </tr>
            <tr adstype="2" style="display: none">
                <td width="13%" class="textright">
                    动画尺寸
                </td>
                <td>
                    宽度：<Template:TextBox ID="TextBoxType2Width" runat="server"
                        Width="120px"></Template:TextBox>
                    高度：<Template:TextBox ID="TextBoxType2Height" runat="server"
                        Width="120px"></Template:TextBox>
                </td>
            </tr>
            <tr adstype="4" style="display: none">
                <td width="13%" class="textright">
                    节点代码
                </td>
                <td>
                    <Template:TextBox ID="TextBoxType3Code" runat="server" Height="200px"
                        TextMode="MultiLine" Width="90%"></Template:TextBox>
                </td>
            </tr>
            <tr adstype="4" style="display: none">
                <td width="13%" class="textright">
                    iframe地址
                </td>
                <td>
                    <Template:TextBox ID="TextBoxType4Url" runat="server" Width="400px"></Template:TextBox>
                </td>
            </tr>
            <tr adstype="4" style="display: none">
                <td width="13%" class="textright">
                    iframe尺寸
                </td>
                <td>
                    宽度：<Template:TextBox ID="TextBoxType4Width" runat="server"
                        Width="120px"></Template:TextBox>
                    高度：<Template:TextBox ID="TextBoxType4Height" runat="server"
                        Width="120px"></Template:TextBox>
                </td>
            </tr>
            <tr adstype="5" style="display: none">
                <td width="13%" class="textright">
                    链接文本
                </td>
                <td>
                    <Template:TextBox ID="TextBoxType5LinkText" runat="server" Width="400px"></Template:TextBox>
                </td>
            </tr>
            <tr adstype="5" style="display: none">
                <td width="13%" class="textright">
                    链接地址
                </td>
                <td>
                    <Template:TextBox ID="TextBoxType5LinkUrl" runat="server" Width="400px"></Template:TextBox>
                </td>
            </tr>
            <tr adstype="5" style="display: none">
                <td width="13%" class="textright">
                    链接目标
                </td>
                <td>
                    <asp:RadioButtonList ID="RadioButtonListType5Target" runat="server" RepeatDirection="Horizontal"
                        RepeatLayout="Flow">
                        <asp:ListItem Value="">当前窗口</asp:ListItem>
                        <asp:ListItem Selected="True" Value="_blank">新窗口</asp:ListItem>
                    </asp:RadioButtonList>
                </td>
            </tr>
            <tr adstype="5" style="display: none">
                <td width="13%" class="textright">
                    说明文本
                </td>
                <td>
                    <Template:TextBox ID="TextBoxType5Description" runat="server" Height="80px"
                        TextMode="MultiLine" Width="90%"></Template:TextBox>
                </td>
            </tr>
            <tr adstype="5" style="display: none">
                <td width="13%" class="textright">
                    点击统计
                </td>
                <td>
                    <asp:RadioButtonList ID="RadioButtonListType5EnableClickStat" runat="server" RepeatDirection="Horizontal"
                        RepeatLayout="Flow">
                        <asp:ListItem Selected="True" Value="1">统计点击次数</asp:ListItem>
                        <asp:ListItem Value="0">不统计点击次数</asp:ListItem>
                    </asp:RadioButtonList>
                </td>
            </tr>
            <tr>
                <td width="13%" class="textright">
                    时效
                </td>
                <td>
                    开始日期&nbsp;<asp:TextBox ID="txtStartDate" runat="server" Width="180px" CssClass="Wdate" onfocus="WdatePicker({isShowClear:false,readOnly:true,dateFmt:'yyyy-MM-dd HH:mm:ss'})"></asp:TextBox>
                    &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;结束日期&nbsp;
                    <asp:TextBox ID="txtExpireDate" runat="server" Width="180px" CssClass="Wdate" onfocus="WdatePicker({isShowClear:false,readOnly:true,dateFmt:'yyyy-MM-dd HH:mm:ss'})"></asp:TextBox>
                    <span id="txtExpireDateTip" runat="server"></span>
                    <Template:ValidatorContainer ID="ValidatorContainer5" runat="server" ControlToValidate="txtExpireDate"
                        Nullable="false" ContainerId="sumSiteSetting">
                        <Template:CustomClientValidator ErrorMessage="结束日期必须大于开始日期。" ClientFunction="validateDate" />
                    </Template:ValidatorContainer>

                    <script language="javascript" type="text/javascript">
                        function validateDate() {
                            var expireDate = $get("<%=txtExpireDate.ClientID %>").value;
                            var startDate = $get("<%=txtStartDate.ClientID %>").value;
                            if (expireDate != '' && expireDate <= startDate) {
                                return false; ;
                            } else {
                                return true;
                            }
                        }
                    </script>

                </td>
            </tr>
            <tr>
                <td>
                </td>
                <td>
                    <asp:CheckBox ID="chkIsEnable" runat="server" Checked="True" Text="启用广告" />&nbsp;
                    <asp:CheckBox ID="CheckBoxStatViewCount" runat="server" Checked="True" Text="统计显示次数" />&nbsp;价格&nbsp;<Template:TextBox ID="txtPrice" runat="server" MaxLength="11" Text="0"
                        Width="85px"></Template:TextBox>元 &nbsp;&nbsp;权重&nbsp;<Template:TextBox ID="txtShowOrder" runat="server"
                        MaxLength="50" Text="1" Width="50px"></Template:TextBox>权重为0则不显示
                    <span id="txtPriceTip" runat="server"></span>
                    <Template:ValidatorContainer ID="ValidatorContainer3" runat="server" ControlToValidate="txtPrice"
                        Nullable="false" ContainerId="sumSiteSetting">
                        <Template:CustomClientValidator ClientFunction="func" ErrorMessage="信息填写有误请检查。" />
                    </Template:ValidatorContainer>

                    <script language="javascript" type="text/javascript">
                        function func() {
                            var price = $get("<%=txtPrice.ClientID %>");
                            var sort = $get("<%=txtShowOrder.ClientID %>");
                            var type = $get("<%=HiddenFieldAdsType.ClientID %>");
                            if (type.value == '') {
                                Tordevik.Web.Help.showTips('请选择广告类型！');
                                return false;
                            }
                            return true;
                        }
                    </script>

                </td>
            </tr>
            </table>
            </div>
            <Template:Button ID="btnSave" runat="server" Text="提 交" EnableClientValidate="True" />
            <Template:Button ID="btnBack" runat="server" Text="返 回" EnableClientValidate="False" />
        </div>
    </div>
    <asp:TextBox ID="valPosition" runat="server" Style="display: none;"></asp:TextBox>
    <asp:HiddenField runat="server" ID="hidSiteID" />
    <Template:ValidatorSummary ID="sumSiteSetting" runat="server" />
</asp:Content>
