Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_survey_questionitem_aspx
    Inherits Global.Tordevik.Web.Manage.Survey.questionitem
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Survey/questionitem.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/Survey/questionitem.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return DirectCast(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkItemList() As HyperLink
        Dim itemListLink As HyperLink = New HyperLink()
        HyperLinkItemList = itemListLink
        itemListLink.TemplateControl = Me
        itemListLink.ApplyStyleSheetSkin(Me)
        itemListLink.ID = "HyperLinkItemList"
        itemListLink.Text = "问卷调查问题管理"
        Return itemListLink
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & " <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""surveylist.aspx"">问卷调查管理</a> &gt; " & vbCrLf & "   " & vbCrLf & "     "))
        Dim itemListLink As HyperLink = __BuildControlHyperLinkItemList()
        parser.AddParsedSubObject(itemListLink)
        parser.AddParsedSubObject(New LiteralControl("&gt; 问卷调查问题选项</div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtQuestionTitle() As Label
        Dim questionTitleLabel As Label = New Label()
        txtQuestionTitle = questionTitleLabel
        questionTitleLabel.TemplateControl = Me
        questionTitleLabel.ApplyStyleSheetSkin(Me)
        questionTitleLabel.ID = "txtQuestionTitle"
        questionTitleLabel.Text = ""
        Return questionTitleLabel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblQuestionType() As Label
        Dim questionTypeLabel As Label = New Label()
        lblQuestionType = questionTypeLabel
        questionTypeLabel.TemplateControl = Me
        questionTypeLabel.ApplyStyleSheetSkin(Me)
        questionTypeLabel.ID = "lblQuestionType"
        questionTypeLabel.Text = ""
        Return questionTypeLabel
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <table cellpadding=""0"" cellspacing=""0"" width=""99%"" border=""0"" align=""center"" class=""tab1"">" & vbCrLf & "                        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As Label
        Dim valueLabel As Label = New Label()
        valueLabel.TemplateControl = Me
        valueLabel.ApplyStyleSheetSkin(Me)
        valueLabel.ID = "txtValue"
        valueLabel.Text = "Label"
        Return valueLabel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Label
        Dim titleLabel As Label = New Label()
        titleLabel.TemplateControl = Me
        titleLabel.ApplyStyleSheetSkin(Me)
        titleLabel.ID = "txtTitle"
        titleLabel.Text = "Label"
        Return titleLabel
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(249972, 271, False))
        Dim valueLabel As Label = __BuildControl__control4()
        parser.AddParsedSubObject(valueLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(250243, 279, False))
        Dim titleLabel As Label = __BuildControl__control5()
        parser.AddParsedSubObject(titleLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </table>" & vbCrLf & "                        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrowsList() As Repeater
        Dim rowsRepeater As Repeater = New Repeater()
        rowsList = rowsRepeater
        rowsRepeater.TemplateControl = Me
        rowsRepeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control2))
        rowsRepeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control3))
        rowsRepeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control6))
        rowsRepeater.ID = "rowsList"
        Return rowsRepeater
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Global.Tordevik.Control.Button
        Dim backButton As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        btnBack = backButton
        backButton.TemplateControl = Me
        backButton.ApplyStyleSheetSkin(Me)
        backButton.ID = "btnBack"
        backButton.Text = "返 回"
        RemoveHandler backButton.Click, AddressOf MyBase.btnBack_Click
        AddHandler backButton.Click, AddressOf MyBase.btnBack_Click
        Return backButton
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(250522, 306, False))
        Dim questionTitleLabel As Label = __BuildControltxtQuestionTitle()
        parser.AddParsedSubObject(questionTitleLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    问题类型" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim questionTypeLabel As Label = __BuildControllblQuestionType()
        parser.AddParsedSubObject(questionTypeLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""dataRows"">" & vbCrLf & "                <td colspan=""3"">" & vbCrLf & "                    "))
        Dim rowsRepeater As Repeater = __BuildControlrowsList()
        parser.AddParsedSubObject(rowsRepeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim backButton As Global.Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(__ctrl As admin_survey_questionitem_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 345059904
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
