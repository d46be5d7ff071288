Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_survey_stats_aspx
    Inherits Global.Tordevik.Web.Manage.Survey.stats
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Survey/stats.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/Survey/stats.aspx"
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
    Private Function __BuildControlLiteralSurveyName() As Literal
        Dim surveyNameLiteral As Literal = New Literal()
        LiteralSurveyName = surveyNameLiteral
        surveyNameLiteral.TemplateControl = Me
        surveyNameLiteral.ID = "LiteralSurveyName"
        Return surveyNameLiteral
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        ��ҳ &gt; <a href=""surveylist.aspx"">�ʾ�������</a> &gt;" & vbCrLf & "        "))
        Dim surveyNameLiteral As Literal = __BuildControlLiteralSurveyName()
        parser.AddParsedSubObject(surveyNameLiteral)
        parser.AddParsedSubObject(New LiteralControl("&gt; ͳ�ƹ���</div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Literal
        Dim questionLiteral As Literal = New Literal()
        questionLiteral.TemplateControl = Me
        questionLiteral.ID = "LiteralQuestion"
        Return questionLiteral
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As Literal
        Dim statInfoLiteral As Literal = New Literal()
        statInfoLiteral.TemplateControl = Me
        statInfoLiteral.ID = "LiteralStatInfo"
        Return statInfoLiteral
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""textright"" style=""width: 30%"">" & vbCrLf & "                            "))
        Dim questionLiteral As Literal = __BuildControl__control3()
        parser.AddParsedSubObject(questionLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
        Dim statInfoLiteral As Literal = __BuildControl__control4()
        parser.AddParsedSubObject(statInfoLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRepeater1() As Repeater
        Dim statsRepeater As Repeater = New Repeater()
        Repeater1 = statsRepeater
        statsRepeater.TemplateControl = Me
        statsRepeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control2))
        statsRepeater.ID = "Repeater1"
        RemoveHandler statsRepeater.ItemDataBound, AddressOf MyBase.Repeater1_ItemDataBound
        AddHandler statsRepeater.ItemDataBound, AddressOf MyBase.Repeater1_ItemDataBound
        Return statsRepeater
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButton1() As Global.Tordevik.Control.Button
        Dim updateButton As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        Button1 = updateButton
        updateButton.TemplateControl = Me
        updateButton.ApplyStyleSheetSkin(Me)
        updateButton.ID = "Button1"
        updateButton.Text = "����ͳ��"
        RemoveHandler updateButton.Click, AddressOf MyBase.btnUpdate_Click
        AddHandler updateButton.Click, AddressOf MyBase.btnUpdate_Click
        Return updateButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Global.Tordevik.Control.Button
        Dim backButton As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        btnBack = backButton
        backButton.TemplateControl = Me
        backButton.ApplyStyleSheetSkin(Me)
        backButton.ID = "btnBack"
        backButton.Text = "�� ��"
        RemoveHandler backButton.Click, AddressOf MyBase.btnBack_Click
        AddHandler backButton.Click, AddressOf MyBase.btnBack_Click
        Return backButton
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""m_form"">" & vbCrLf & "        <table cellpadding=""3"" cellspacing=""1"" width=""100%"" border=""0"" align=""center"" class=""tab1"">" & vbCrLf & "            "))
        Dim statsRepeater As Repeater = __BuildControlRepeater1()
        parser.AddParsedSubObject(statsRepeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim updateButton As Global.Tordevik.Control.Button = __BuildControlButton1()
        parser.AddParsedSubObject(updateButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim backButton As Global.Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(__ctrl As admin_survey_stats_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "../form.master"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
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
        Return -873282731
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
