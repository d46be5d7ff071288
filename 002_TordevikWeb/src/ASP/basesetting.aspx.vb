' Builds and renders the admin page for upload and watermark settings. It covers the folder rule
' for uploaded files, rename and auto-upload switches, size limits with KB/MB units for pictures,
' Flash and other files, allowed file types, and the watermark's type, transparency, position,
' font and image. The constructor fills two shared fields once per type, and FrameworkInitialize
' installs them on each instance and builds the control tree. The "content" template creates 36
' controls in a fixed order, and __RenderContent2 renders them by index between chunks of static
' markup, so the build order and those indices must always change together. Clicks on save and
' back go to handlers in the base class.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Control.Validator

Namespace Global.ASP

    ''' <summary>
    ''' The page type served for ~/admin/Settings/basesetting.aspx. It adds control construction and
    ''' rendering on top of the base settings class, whose inherited fields receive every control
    ''' built here. Implementing IRequiresSessionState gives each request on this page read/write
    ''' access to session state.
    ''' </summary>
    Public Class admin_settings_basesetting_aspx
        Inherits Global.Tordevik.Web.Manage.Settings.basesetting
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Per type rather than per request: it is False until the first constructor has filled the
        ''' two shared fields below. After that, later instances skip the resource read and the
        ''' dependency setup.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Static markup read once and shared by all instances. FrameworkInitialize points each
        ''' page at it, so that __RenderContent2 can copy byte ranges out of it instead of holding
        ''' the literal text in code.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' The wrapped form of the four paths listed in the constructor. AddWrappedFileDependencies
        ''' attaches it to every instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            ' Set before anything resolves relative paths. The MasterPageFile "../form.master" set
            ' later resolves against this path: from ~/admin/Settings/ it gives
            ' ~/admin/form.master, the second entry in the dependency list below.
            Me.AppRelativeVirtualPath = "~/admin/Settings/basesetting.aspx"
            ' Only while the shared flag is still False does a construction read the resource and
            ' build the dependency list. Every other construction just sets the virtual path.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' In VB, "(3)" declares the upper bound, not the length. The array therefore has
                ' four slots, indices 0 to 3, one for each path assigned below.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Settings/basesetting.aspx"
                ' Besides the page itself, the list names both master files and the footer user
                ' control, so a change to any of the four files is tied back to this page type.
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                ' Wrapped once here and reused unchanged by every later instance of the page.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' The flag is set last, after both shared fields are assigned, so a later instance
                ' that sees it True finds the resource and dependencies already in place.
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Shadows the base Profile with a typed view of Context.Profile. The CType cast throws
        ''' InvalidCastException if the stored profile is some other class, and returns Nothing if
        ''' the context holds no profile.
        ''' </summary>
        Protected Overloads ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Gives code on this page typed access to the HttpApplication that is handling the current
        ''' request.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' A LiteralControl is written out unencoded, so the breadcrumb keeps "&gt;" escaped to
            ' display ">".
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;上传附件/图片参数设置" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Value = ""
            item.Text = "不创建文件夹"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As ListItem
            Dim item As New ListItem()
            ' The four placeholder options use the same string for Value and Text, so the pattern
            ' itself, such as "{@year}/{@month}", is what a selection posts back. The patterns
            ' differ only in their month and day tokens.
            item.Value = "{@year}/{@month}"
            item.Text = "{@year}/{@month}"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            item.Value = "{@year}/{@month2}"
            item.Text = "{@year}/{@month2}"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control6() As ListItem
            Dim item As New ListItem()
            item.Value = "{@year}/{@month}/{@day}"
            item.Text = "{@year}/{@month}/{@day}"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As ListItem
            Dim item As New ListItem()
            item.Value = "{@year}/{@month2}/{@day2}"
            item.Text = "{@year}/{@month2}/{@day2}"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim item1 As ListItem = Me.__BuildControl__control3()
            __ctrl.Add(item1)
            Dim item2 As ListItem = Me.__BuildControl__control4()
            __ctrl.Add(item2)
            Dim item3 As ListItem = Me.__BuildControl__control5()
            __ctrl.Add(item3)
            Dim item4 As ListItem = Me.__BuildControl__control6()
            __ctrl.Add(item4)
            Dim item5 As ListItem = Me.__BuildControl__control7()
            __ctrl.Add(item5)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlDropDownListFolderRule() As DropDownList
            Dim ctrl As New DropDownList()
            Me.DropDownListFolderRule = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DropDownListFolderRule"
            ' The options go straight into Items during construction, so they already exist when
            ' posted data is matched against them.
            Me.__BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkAutoRename() As CheckBox
            Dim ctrl As New CheckBox()
            Me.chkAutoRename = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkAutoRename"
            ' Starts checked, with the caption "rename automatically when a file name is
            ' repeated". The posted state replaces this default on postback.
            ctrl.Checked = True
            ctrl.Text = "文件名重复自动重命名"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkIsAutoUploadImage() As CheckBox
            Dim ctrl As New CheckBox()
            Me.chkIsAutoUploadImage = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkIsAutoUploadImage"
            ' No Checked value is set, so this box, "automatically upload pictures in the HTML
            ' editor", starts unchecked.
            ctrl.Text = "自动上传HTML编辑器中的图片"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtMaxPictureSize() As Global.Tordevik.Control.TextBox
            ' Uses the project's own TextBox type rather than the standard WebControls one; the
            ' three size boxes are built from it.
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            Me.txtMaxPictureSize = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtMaxPictureSize"
            ' MaxLength 10 caps input at ten characters. The default "1024" uses four of them.
            ctrl.MaxLength = 10
            ' 40.0R is a Double literal; with UnitType.Pixel the box renders 40px wide.
            ctrl.Width = New Unit(40.0R, UnitType.Pixel)
            ctrl.Text = "1024"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control9() As ListItem
            Dim item As New ListItem()
            item.Text = "KB"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control10() As ListItem
            Dim item As New ListItem()
            item.Text = "MB"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control8(ByVal __ctrl As ListItemCollection)
            Dim item1 As ListItem = Me.__BuildControl__control9()
            __ctrl.Add(item1)
            Dim item2 As ListItem = Me.__BuildControl__control10()
            __ctrl.Add(item2)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControldrpPictureSizeType() As DropDownList
            Dim ctrl As New DropDownList()
            Me.drpPictureSizeType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpPictureSizeType"
            Me.__BuildControl__control8(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtMaxPictureSizeTip() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.txtMaxPictureSizeTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtMaxPictureSizeTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control12() As InputNumberClientValidator
            Dim validator As New InputNumberClientValidator()
            validator.ErrorMessage = "请填写允许上传图片大小，只能填写大于等于0的整数。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control11(ByVal __ctrl As ClientValidatorCollection)
            Dim validator As InputNumberClientValidator = Me.__BuildControl__control12()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlValidatorContainer9() As ValidatorContainer
            Dim ctrl As New ValidatorContainer()
            Me.ValidatorContainer9 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' Nullable is False on the three size containers and the transparency one, and True on
            ' the font and picture-url containers. The picture-url description is the one that
            ' tells users they may leave the field blank.
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer9"
            ' The description's example: "1024" allows pictures up to 1024 in the unit chosen
            ' beside the box, KB or MB.
            ctrl.Description = "例如：““1024””表示允许上传最大1024(K/M)的图片。"
            ctrl.ControlToValidate = "txtMaxPictureSize"
            ctrl.ContainerId = "sumSiteSetting"
            Me.__BuildControl__control11(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtFlashSize() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            Me.txtFlashSize = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFlashSize"
            ctrl.MaxLength = 10
            ctrl.Width = New Unit(40.0R, UnitType.Pixel)
            ctrl.Text = "1024"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control14() As ListItem
            Dim item As New ListItem()
            item.Text = "KB"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control15() As ListItem
            Dim item As New ListItem()
            item.Text = "MB"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control13(ByVal __ctrl As ListItemCollection)
            Dim item1 As ListItem = Me.__BuildControl__control14()
            __ctrl.Add(item1)
            Dim item2 As ListItem = Me.__BuildControl__control15()
            __ctrl.Add(item2)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControldrpFlashSizeType() As DropDownList
            Dim ctrl As New DropDownList()
            Me.drpFlashSizeType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpFlashSizeType"
            Me.__BuildControl__control13(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtFlashSizeTip() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.txtFlashSizeTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtFlashSizeTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control17() As InputNumberClientValidator
            Dim validator As New InputNumberClientValidator()
            validator.ErrorMessage = "请填写允许上传Flash文件大小，只能填写大于等于0的整数。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control16(ByVal __ctrl As ClientValidatorCollection)
            Dim validator As InputNumberClientValidator = Me.__BuildControl__control17()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlValidatorContainer1() As ValidatorContainer
            Dim ctrl As New ValidatorContainer()
            Me.ValidatorContainer1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer1"
            ctrl.Description = "例如：““1024””表示允许上传最大1024(K/M)的Flash文件。"
            ctrl.ControlToValidate = "txtFlashSize"
            ctrl.ContainerId = "sumSiteSetting"
            Me.__BuildControl__control16(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtAllowFlash() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            Me.txtAllowFlash = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtAllowFlash"
            ctrl.MaxLength = 1000
            ctrl.Width = New Unit(500.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlDiv4() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.Div4 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Div4"
            ' HtmlGenericControl has no typed class property, so the attribute is written through
            ' IAttributeAccessor as a raw class attribute.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "msgNone")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                请填写您允许上传的多媒体文件类型。例如：““swf,flv””，请使用英文““,””分隔各文件类型。" & vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtMaxFileSize() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            Me.txtMaxFileSize = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtMaxFileSize"
            ctrl.Width = New Unit(40.0R, UnitType.Pixel)
            ctrl.Text = "1024"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control19() As ListItem
            Dim item As New ListItem()
            item.Text = "KB"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control20() As ListItem
            Dim item As New ListItem()
            item.Text = "MB"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control18(ByVal __ctrl As ListItemCollection)
            Dim item1 As ListItem = Me.__BuildControl__control19()
            __ctrl.Add(item1)
            Dim item2 As ListItem = Me.__BuildControl__control20()
            __ctrl.Add(item2)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControldrpFileSizeType() As DropDownList
            Dim ctrl As New DropDownList()
            Me.drpFileSizeType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpFileSizeType"
            Me.__BuildControl__control18(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtMaxFileSizeTip() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.txtMaxFileSizeTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtMaxFileSizeTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control22() As InputNumberClientValidator
            Dim validator As New InputNumberClientValidator()
            validator.ErrorMessage = "请填写允许上传其他文件大小，只能填写大于等于0的整数。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control21(ByVal __ctrl As ClientValidatorCollection)
            Dim validator As InputNumberClientValidator = Me.__BuildControl__control22()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlValidatorContainer13() As ValidatorContainer
            Dim ctrl As New ValidatorContainer()
            Me.ValidatorContainer13 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer13"
            ctrl.Description = "例如：““1024””表示允许上传最大1024(K/M)的文件。"
            ctrl.ControlToValidate = "txtMaxFileSize"
            ctrl.ContainerId = "sumSiteSetting"
            Me.__BuildControl__control21(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtAllowFiles() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            Me.txtAllowFiles = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtAllowFiles"
            ctrl.MaxLength = 1000
            ctrl.Width = New Unit(500.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlDiv3() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.Div3 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Div3"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "msgNone")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                请填写您允许上传的其他文件类型。例如：““doc,txt,xls””，请使用英文““,””分隔各文件类型。" & vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control24() As ListItem
            Dim item As New ListItem()
            item.Text = "文字"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control25() As ListItem
            Dim item As New ListItem()
            item.Text = "图片"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control23(ByVal __ctrl As ListItemCollection)
            Dim item1 As ListItem = Me.__BuildControl__control24()
            __ctrl.Add(item1)
            Dim item2 As ListItem = Me.__BuildControl__control25()
            __ctrl.Add(item2)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControldrpWaterMarkType() As DropDownList
            Dim ctrl As New DropDownList()
            Me.drpWaterMarkType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpWaterMarkType"
            Me.__BuildControl__control23(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtTransparency() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            Me.txtTransparency = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtTransparency"
            ctrl.Width = New Unit(45.0R, UnitType.Pixel)
            ctrl.MaxLength = 3
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtTransparencyTip() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.txtTransparencyTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtTransparencyTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control27() As DecimalRangeClientValidator
            Dim validator As New DecimalRangeClientValidator()
            validator.ErrorMessage = "请输入0-100的整数。"
            validator.MaxValue = 100D
            validator.MinValue = 0D
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control26(ByVal __ctrl As ClientValidatorCollection)
            Dim validator As DecimalRangeClientValidator = Me.__BuildControl__control27()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlValidatorContainer15() As ValidatorContainer
            Dim ctrl As New ValidatorContainer()
            Me.ValidatorContainer15 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer15"
            ' The description's example: "10" means 10% transparency, and a larger number gives a
            ' more transparent, less clear watermark.
            ctrl.Description = "请填写水印透明度。例如：““10””，表示10%的透明度，数值越大透明度越高，清晰度越低。"
            ctrl.ControlToValidate = "txtTransparency"
            ctrl.ContainerId = "sumSiteSetting"
            Me.__BuildControl__control26(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control29() As ListItem
            Dim item As New ListItem()
            item.Value = "1"
            item.Selected = True
            item.Text = "1#"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control30() As ListItem
            Dim item As New ListItem()
            item.Value = "2"
            item.Text = "2#"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control31() As ListItem
            Dim item As New ListItem()
            item.Value = "3"
            item.Text = "3#"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control32() As ListItem
            Dim item As New ListItem()
            item.Value = "4"
            item.Text = "4#"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control33() As ListItem
            Dim item As New ListItem()
            item.Value = "5"
            item.Text = "5#"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control34() As ListItem
            Dim item As New ListItem()
            item.Value = "6"
            item.Text = "6#"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control35() As ListItem
            Dim item As New ListItem()
            item.Value = "7"
            item.Text = "7#"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control36() As ListItem
            Dim item As New ListItem()
            item.Value = "8"
            item.Text = "8#"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control37() As ListItem
            Dim item As New ListItem()
            item.Value = "9"
            item.Text = "9#"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control28(ByVal __ctrl As ListItemCollection)
            Dim item1 As ListItem = Me.__BuildControl__control29()
            __ctrl.Add(item1)
            Dim item2 As ListItem = Me.__BuildControl__control30()
            __ctrl.Add(item2)
            Dim item3 As ListItem = Me.__BuildControl__control31()
            __ctrl.Add(item3)
            Dim item4 As ListItem = Me.__BuildControl__control32()
            __ctrl.Add(item4)
            Dim item5 As ListItem = Me.__BuildControl__control33()
            __ctrl.Add(item5)
            Dim item6 As ListItem = Me.__BuildControl__control34()
            __ctrl.Add(item6)
            Dim item7 As ListItem = Me.__BuildControl__control35()
            __ctrl.Add(item7)
            Dim item8 As ListItem = Me.__BuildControl__control36()
            __ctrl.Add(item8)
            Dim item9 As ListItem = Me.__BuildControl__control37()
            __ctrl.Add(item9)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlrdbPosition() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            Me.rdbPosition = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "rdbPosition"
            ' RepeatColumns 3 with horizontal direction fills rows from left to right. Items 1 to
            ' 3 form the first row, 4 to 6 the second and 7 to 9 the third, a 3-by-3 grid.
            ctrl.RepeatColumns = 3
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            Me.__BuildControl__control28(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtFontName() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            Me.txtFontName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFontName"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtFontNameTip() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.txtFontNameTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtFontNameTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control39() As InputStringClientValidator
            Dim validator As New InputStringClientValidator()
            validator.ErrorMessage = ""
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control38(ByVal __ctrl As ClientValidatorCollection)
            Dim validator As InputStringClientValidator = Me.__BuildControl__control39()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlValidatorContainer16() As ValidatorContainer
            Dim ctrl As New ValidatorContainer()
            Me.ValidatorContainer16 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' Nullable True, so the font name may stay empty. The description gives a font name as
            ' its example.
            ctrl.Nullable = True
            ctrl.ID = "ValidatorContainer16"
            ctrl.Description = "请填写您需要的字体名称。例如：““宋体””"
            ctrl.ControlToValidate = "txtFontName"
            ctrl.ContainerId = "sumSiteSetting"
            Me.__BuildControl__control38(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtFontSize() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            Me.txtFontSize = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFontSize"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtFontSizeTip() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.txtFontSizeTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtFontSizeTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control41() As InputNumberClientValidator
            Dim validator As New InputNumberClientValidator()
            validator.ErrorMessage = "请输入大于0的整数。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control40(ByVal __ctrl As ClientValidatorCollection)
            Dim validator As InputNumberClientValidator = Me.__BuildControl__control41()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlValidatorContainer17() As ValidatorContainer
            Dim ctrl As New ValidatorContainer()
            Me.ValidatorContainer17 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Nullable = True
            ctrl.ID = "ValidatorContainer17"
            ' The description's example: "11" means a font size of 11pt.
            ctrl.Description = "请填写您需要的字体大小。例如：““11””，表示字体大小为11pt."
            ctrl.ControlToValidate = "txtFontSize"
            ctrl.ContainerId = "sumSiteSetting"
            Me.__BuildControl__control40(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtPictureUrl() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            Me.txtPictureUrl = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPictureUrl"
            ctrl.Width = New Unit(400.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtPictureUrlTip() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            Me.txtPictureUrlTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtPictureUrlTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control43() As InputStringClientValidator
            Dim validator As New InputStringClientValidator()
            validator.ErrorMessage = "图片路径长度在4-500个字符。"
            validator.LowerBound = 4
            validator.UpperBound = 500
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control42(ByVal __ctrl As ClientValidatorCollection)
            Dim validator As InputStringClientValidator = Me.__BuildControl__control43()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlValidatorContainer18() As ValidatorContainer
            Dim ctrl As New ValidatorContainer()
            Me.ValidatorContainer18 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Nullable = True
            ctrl.ID = "ValidatorContainer18"
            ctrl.Description = "请填写您的水印图片路径，例如：““/album/water.jpg““，不想填写请留空。"
            ctrl.ControlToValidate = "txtPictureUrl"
            ctrl.ContainerId = "sumSiteSetting"
            Me.__BuildControl__control42(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnSave() As Global.Tordevik.Control.Button
            Dim ctrl As New Global.Tordevik.Control.Button()
            Me.btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.EnableClientValidate = True
            ctrl.Text = "提 交"
            ' Removing before adding leaves exactly one subscription to the base btnSave_Click.
            ' Removing a handler that is not attached does nothing, so on a fresh button this
            ' amounts to a single add.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnSave_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnSave_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnBack() As Global.Tordevik.Control.Button
            Dim ctrl As New Global.Tordevik.Control.Button()
            Me.btnBack = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnBack"
            ' Client validation is off for the back button, so leaving the page is not blocked by
            ' invalid fields. Its click goes to the base btnBack_Click.
            ctrl.EnableClientValidate = False
            ctrl.Text = "返 回"
            RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlsumSiteSetting() As ValidatorSummary
            Dim ctrl As New ValidatorSummary()
            Me.sumSiteSetting = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "sumSiteSetting"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim folderRule As DropDownList = Me.__BuildControlDropDownListFolderRule()
            Dim parser As IParserAccessor = __ctrl
            ' Index map: folder rule 0, checkboxes 1-2, picture size group 3-6, Flash size group
            ' 7-10, Flash types 11-12, file size group 13-16, file types 17-18, watermark type 19,
            ' transparency 20-22, position 23, font name 24-26, font size 27-29, picture url
            ' 30-32, buttons 33-34, summary 35. Inserting a control shifts every later index.
            parser.AddParsedSubObject(folderRule)
            Dim autoRename As CheckBox = Me.__BuildControlchkAutoRename()
            parser.AddParsedSubObject(autoRename)
            Dim autoUploadImage As CheckBox = Me.__BuildControlchkIsAutoUploadImage()
            parser.AddParsedSubObject(autoUploadImage)
            Dim maxPictureSize As Global.Tordevik.Control.TextBox = Me.__BuildControltxtMaxPictureSize()
            parser.AddParsedSubObject(maxPictureSize)
            Dim pictureSizeType As DropDownList = Me.__BuildControldrpPictureSizeType()
            parser.AddParsedSubObject(pictureSizeType)
            Dim maxPictureSizeTip As HtmlGenericControl = Me.__BuildControltxtMaxPictureSizeTip()
            parser.AddParsedSubObject(maxPictureSizeTip)
            Dim validator9 As ValidatorContainer = Me.__BuildControlValidatorContainer9()
            parser.AddParsedSubObject(validator9)
            Dim flashSize As Global.Tordevik.Control.TextBox = Me.__BuildControltxtFlashSize()
            parser.AddParsedSubObject(flashSize)
            Dim flashSizeType As DropDownList = Me.__BuildControldrpFlashSizeType()
            parser.AddParsedSubObject(flashSizeType)
            Dim flashSizeTip As HtmlGenericControl = Me.__BuildControltxtFlashSizeTip()
            parser.AddParsedSubObject(flashSizeTip)
            Dim validator1 As ValidatorContainer = Me.__BuildControlValidatorContainer1()
            parser.AddParsedSubObject(validator1)
            Dim allowFlash As Global.Tordevik.Control.TextBox = Me.__BuildControltxtAllowFlash()
            parser.AddParsedSubObject(allowFlash)
            Dim div4Control As HtmlGenericControl = Me.__BuildControlDiv4()
            parser.AddParsedSubObject(div4Control)
            Dim maxFileSize As Global.Tordevik.Control.TextBox = Me.__BuildControltxtMaxFileSize()
            parser.AddParsedSubObject(maxFileSize)
            Dim fileSizeType As DropDownList = Me.__BuildControldrpFileSizeType()
            parser.AddParsedSubObject(fileSizeType)
            Dim maxFileSizeTip As HtmlGenericControl = Me.__BuildControltxtMaxFileSizeTip()
            parser.AddParsedSubObject(maxFileSizeTip)
            Dim validator13 As ValidatorContainer = Me.__BuildControlValidatorContainer13()
            parser.AddParsedSubObject(validator13)
            Dim allowFiles As Global.Tordevik.Control.TextBox = Me.__BuildControltxtAllowFiles()
            parser.AddParsedSubObject(allowFiles)
            Dim div3Control As HtmlGenericControl = Me.__BuildControlDiv3()
            parser.AddParsedSubObject(div3Control)
            Dim waterMarkType As DropDownList = Me.__BuildControldrpWaterMarkType()
            parser.AddParsedSubObject(waterMarkType)
            Dim transparency As Global.Tordevik.Control.TextBox = Me.__BuildControltxtTransparency()
            parser.AddParsedSubObject(transparency)
            Dim transparencyTip As HtmlGenericControl = Me.__BuildControltxtTransparencyTip()
            parser.AddParsedSubObject(transparencyTip)
            Dim validator15 As ValidatorContainer = Me.__BuildControlValidatorContainer15()
            parser.AddParsedSubObject(validator15)
            Dim position As RadioButtonList = Me.__BuildControlrdbPosition()
            parser.AddParsedSubObject(position)
            Dim fontName As Global.Tordevik.Control.TextBox = Me.__BuildControltxtFontName()
            parser.AddParsedSubObject(fontName)
            Dim fontNameTip As HtmlGenericControl = Me.__BuildControltxtFontNameTip()
            parser.AddParsedSubObject(fontNameTip)
            Dim validator16 As ValidatorContainer = Me.__BuildControlValidatorContainer16()
            parser.AddParsedSubObject(validator16)
            Dim fontSize As Global.Tordevik.Control.TextBox = Me.__BuildControltxtFontSize()
            parser.AddParsedSubObject(fontSize)
            Dim fontSizeTip As HtmlGenericControl = Me.__BuildControltxtFontSizeTip()
            parser.AddParsedSubObject(fontSizeTip)
            Dim validator17 As ValidatorContainer = Me.__BuildControlValidatorContainer17()
            parser.AddParsedSubObject(validator17)
            Dim pictureUrl As Global.Tordevik.Control.TextBox = Me.__BuildControltxtPictureUrl()
            parser.AddParsedSubObject(pictureUrl)
            Dim pictureUrlTip As HtmlGenericControl = Me.__BuildControltxtPictureUrlTip()
            parser.AddParsedSubObject(pictureUrlTip)
            Dim validator18 As ValidatorContainer = Me.__BuildControlValidatorContainer18()
            parser.AddParsedSubObject(validator18)
            Dim saveButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            Dim backButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            Dim summary As ValidatorSummary = Me.__BuildControlsumSiteSetting()
            parser.AddParsedSubObject(summary)
            ' SetRenderMethodDelegate replaces the container's default rendering of its children
            ' with __RenderContent2. A child appears only where that method renders it, so a child
            ' added above but never rendered by index would not show.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent2))
        End Sub

        ''' <summary>
        ''' Writes the content area by alternating static chunks from the shared resource with
        ''' children taken by position from parameterContainer, the container that
        ''' __BuildControlContent2 filled.
        ''' </summary>
        Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            ' Each call passes an offset and a length into the shared resource, and the chunks are
            ' contiguous: 436902 + 801 = 437703, the next offset, and so on up to 443030 + 313 =
            ' 443343. The final Boolean is True only for this first chunk.
            MyBase.WriteUTF8ResourceString(__w, 436902, 801, True)
            ' The rendered id of the picture-url box goes between the first two static chunks, so
            ' the markup around it can refer to that box by its client-side id.
            __w.Write(Me.txtPictureUrl.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 437703, 1095, False)
            parameterContainer.Controls(0).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 438798, 298, False)
            parameterContainer.Controls(1).RenderControl(__w)
            ' Controls that follow one another with no resource chunk between them are separated
            ' only by a line break and indentation written directly.
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(2).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 439096, 532, False)
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(6).RenderControl(__w)
            ' Next chunk after validator9 (index 6), leading into the Flash size group that starts
            ' at index 7.
            MyBase.WriteUTF8ResourceString(__w, 439628, 562, False)
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(9).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(10).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 440190, 310, False)
            parameterContainer.Controls(11).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(12).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 440500, 527, False)
            parameterContainer.Controls(13).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(14).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(15).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(16).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 441027, 310, False)
            parameterContainer.Controls(17).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(18).RenderControl(__w)
            ' The chunk before index 19 leads into the watermark type list, and the one before
            ' index 20 leads into the transparency box.
            MyBase.WriteUTF8ResourceString(__w, 441337, 508, False)
            parameterContainer.Controls(19).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 441845, 289, False)
            parameterContainer.Controls(20).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(21).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(22).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 442134, 292, False)
            parameterContainer.Controls(23).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 442426, 312, False)
            parameterContainer.Controls(24).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(25).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(26).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 442738, 292, False)
            parameterContainer.Controls(27).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(28).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(29).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 443030, 313, False)
            parameterContainer.Controls(30).RenderControl(__w)
            ' An image placed between the picture-url box (index 30) and its tip span (31), with
            ' an onclick that calls the client function selectWaterMarkPicture().
            __w.Write("<img alt=""请选择图片。""" & vbCrLf & "                                src=""../images/s.gif"" class=""readBtn"" onclick=""selectWaterMarkPicture()"" />" & vbCrLf & "                            ")
            parameterContainer.Controls(31).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(32).RenderControl(__w)
            ' Closes the last table cell, row, table and two wrapping divs, then opens the
            ' "submitWrap" div for the two buttons. These closing tags must match the elements
            ' opened earlier in the resource chunks.
            __w.Write(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
            parameterContainer.Controls(33).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            parameterContainer.Controls(34).RenderControl(__w)
            ' Closes the submit wrapper and the outer div. The validator summary, index 35, is
            ' rendered after them, outside the settings table.
            __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
            parameterContainer.Controls(35).RenderControl(__w)
            __w.Write(vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As admin_settings_basesetting_aspx)
            ' The relative master path resolves against the AppRelativeVirtualPath set in the
            ' constructor.
            __ctrl.MasterPageFile = "../form.master"
            ' The culture is set before any template or literal is added to the tree.
            Me.InitializeCulture()
            ' "navigator" and "content" must match ContentPlaceHolder IDs in the master page. The
            ' builders wrap delegates, so __BuildControlContent1 and __BuildControlContent2 run
            ' later, when the master instantiates each template.
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' Two newline literals added directly to the page; they hold whitespace only, with no
            ' markup.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            ' The order here matters: base setup first, then the resource pointer that
            ' WriteUTF8ResourceString reads from, then the tree whose render delegate uses it,
            ' then the file dependencies.
            MyBase.FrameworkInitialize()
            ' An offset of 0 makes the offsets used in __RenderContent2 count from the start of
            ' the shared resource.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1798833115
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
