' Serves an admin dialog page inside the blank master page that shows one multi-line text box, a
' close button and a copy button. The first instance loads the shared string resource and the file
' dependency list. FrameworkInitialize then points the page at that resource and builds the
' control tree. The content template adds the text box and the button in a fixed order. The render
' method writes static markup around them by index and ends with a copy button that receives the
' text box's client ID.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
    Public Class admin_dialog_contentsurvey_aspx
        Inherits Tordevik.Web.Manage.Dialog.contentsurvey
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' These are shared by every instance of this page type. The first constructor fills them,
        ''' and every later instance reuses them, so the resource and dependencies are read only
        ''' once.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Dialog/contentsurvey.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' There are two entries, the page file and its master page, so the page depends on
                ' both files.
                Dim dependencies(1) As String
                dependencies(0) = "~/admin/Dialog/contentsurvey.aspx"
                dependencies(1) = "~/admin/blank.Master"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        '''<summary>
        '''Profile 属性。
        '''</summary>
        '''<remarks>
        '''自动生成。
        '''</remarks>
        Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                ' CType returns Nothing when Context.Profile is Nothing, and it throws
                ' InvalidCastException when the profile is some type other than DefaultProfile.
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        '''<summary>
        '''ApplicationInstance 属性。
        '''</summary>
        '''<remarks>
        '''自动生成。
        '''</remarks>
        Protected Shadows ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSurveyItem() As TextBox
            Dim ctrl As New TextBox()
            ' Assigning the field lets __RenderContent1 reach this box through txtSurveyItem to
            ' get its ClientID.
            txtSurveyItem = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSurveyItem"
            ' Width and height are set as a raw style attribute, so they render as written: 99%
            ' wide and 300 pixels tall.
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 99%; height: 300px;")
            ctrl.TextMode = TextBoxMode.MultiLine
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlcancelButton() As Tordevik.Control.Button
            Dim ctrl As New Tordevik.Control.Button()
            cancelButton = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "cancelButton"
            ctrl.Text = "关 闭"
            ' The client handler's result decides the click: when cancel() returns false, the
            ' button does not post back.
            ctrl.OnClientClick = "return cancel();"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' The order of the two AddParsedSubObject calls fixes the indexes that
            ' __RenderContent1 reads: the text box is Controls(0) and the button is Controls(1).
            ' Swapping these calls swaps them on the page.
            Dim surveyBox As TextBox = __BuildControltxtSurveyItem()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(surveyBox)
            Dim closeButton As Tordevik.Control.Button = __BuildControlcancelButton()
            parser.AddParsedSubObject(closeButton)
            ' From here on, the container draws through __RenderContent1 instead of rendering its
            ' children one after another.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
        End Sub

        Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            __w.Write(vbCrLf & "    <div class=""m_form"">" & vbCrLf & "        ")
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "        <div class=""submitWrap1"" style=""text-align: center;"">" & vbCrLf & "            ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "             <button  onclick =""return copy('")
            ' The client ID goes into the copy() call so the script can find the rendered box. The
            ' markup that closes the call comes from the string resource.
            __w.Write(txtSurveyItem.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 498525, 284, False)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_contentsurvey_aspx)
            ' The path is relative to this page's folder, so ~/admin/Dialog/ plus ../blank.Master
            ' gives ~/admin/blank.Master, the second dependency listed in the constructor.
            __ctrl.MasterPageFile = "../blank.Master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            ' This only registers the template. __BuildControlContent1 runs later, when the master
            ' page fills its "content" placeholder.
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The resource pointer must be set before the tree is built, because the render method
            ' writes from that resource.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' This is a fixed constant for the page type, so every instance reports the same value
            ' whatever its state.
            Return 274729005
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal requestContext As System.Web.HttpContext)
            MyBase.ProcessRequest(requestContext)
        End Sub
    End Class
End Namespace
