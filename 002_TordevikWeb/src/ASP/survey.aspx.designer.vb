Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_dialog_survey_aspx
    Inherits Tordevik.Web.Manage.Dialog.survey
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Dialog/survey.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/admin/Dialog/survey.aspx"
            dependencies(1) = "~/admin/blank.Master"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSurveyItem() As TextBox
        Dim ctrl As New TextBox()
        txtSurveyItem = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSurveyItem"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 99%; height: 300px;")
        ctrl.TextMode = TextBoxMode.MultiLine
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlcancelButton() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        cancelButton = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "cancelButton"
        ctrl.Text = "�� ��"
        ctrl.OnClientClick = "return cancel();"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButton1() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        Button1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Button1"
        ctrl.Text = "���Ƶ�������"
        AddHandler ctrl.PreRender, AddressOf __SetButton1ClientClick
        Return ctrl
    End Function

    Private Sub __SetButton1ClientClick(ByVal sender As Object, ByVal e As EventArgs)
        Button1.OnClientClick = "return copy('" & txtSurveyItem.ClientID & "');"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxUrl() As TextBox
        Dim ctrl As New TextBox()
        TextBoxUrl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxUrl"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 80%;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxFrameCode() As TextBox
        Dim ctrl As New TextBox()
        TextBoxFrameCode = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxFrameCode"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 99%; height: 250px;")
        ctrl.TextMode = TextBoxMode.MultiLine
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButton2() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        Button2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Button2"
        ctrl.Text = "�� ��"
        ctrl.OnClientClick = "return cancel();"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal container As Control)
        Dim surveyItem As TextBox = __BuildControltxtSurveyItem()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(surveyItem)
        Dim cancel As Tordevik.Control.Button = __BuildControlcancelButton()
        parser.AddParsedSubObject(cancel)
        Dim copyButton As Tordevik.Control.Button = __BuildControlButton1()
        parser.AddParsedSubObject(copyButton)
        Dim url As TextBox = __BuildControlTextBoxUrl()
        parser.AddParsedSubObject(url)
        Dim frameCode As TextBox = __BuildControlTextBoxFrameCode()
        parser.AddParsedSubObject(frameCode)
        Dim secondCancel As Tordevik.Control.Button = __BuildControlButton2()
        parser.AddParsedSubObject(secondCancel)
        container.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        MyBase.WriteUTF8ResourceString(writer, 465434, 873, False)
        parameterContainer.Controls(0).RenderControl(writer)
        writer.Write(vbCrLf & "                <div class=""submitWrap1"" style=""text-align: center;"">" & vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(writer)
        writer.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(writer)
        writer.Write(vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div id=""second"" class=""tabsDiv "">" & vbCrLf & "            <div class=""m_form"">" & vbCrLf & "                URL��ַ��")
        parameterContainer.Controls(3).RenderControl(writer)
        MyBase.WriteUTF8ResourceString(writer, 466307, 729, False)
        parameterContainer.Controls(4).RenderControl(writer)
        writer.Write(vbCrLf & "                <div class=""submitWrap1"" style=""text-align: center;"">" & vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(writer)
        writer.Write(vbCrLf & "                    <button  onclick =""return copy('")
        writer.Write(TextBoxFrameCode.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 467036, 528, False)
        writer.Write(TextBoxUrl.ClientID)
        writer.Write(""").val(), $(""#frameWidth"").val(), $(""#frameHeight"").val(), $(""#enableBorder"").attr(""checked"")? ""1"" : ""0"", $(""#enableScolling"").attr(""checked"") ? ""yes"" : ""no"");" & vbCrLf & "             " & vbCrLf & "            $(""#")
        writer.Write(TextBoxFrameCode.ClientID)
        writer.Write(""").val(code);" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        $(document).ready(function() {" & vbCrLf & "            setFrameCode();" & vbCrLf & "            $(""#")
        writer.Write(TextBoxUrl.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 467564, 394, True)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal target As admin_dialog_survey_aspx)
        target.MasterPageFile = "../blank.Master"
        target.Title = "�ޱ���ҳ"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Dim parser As IParserAccessor = target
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
        Return 1464757304
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
