' Serves an admin dialog in the blank master page that has no server controls of its own; one
' render method writes the whole content area. That method echoes the "confirm" query value,
' HTML-encoded, inside stored markup. It then writes three links whose onclick calls a client
' confirm() function with the parentId value and a kind of 'content', 'link' or 'single'. The
' constructor loads the shared resource and dependencies on the first instance, and
' FrameworkInitialize sets the resource pointer before building the tree.
Imports Tordevik.Web
Imports System.Web.UI

Namespace Global.ASP
    Public Class admin_dialog_selectcolumntype_aspx
        Inherits Tordevik.Web.Manage.Dialog.addcolumn
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' These are shared by all instances. Only the first constructor writes them, while
        ''' __initialized is False.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/admin/Dialog/selectcolumntype.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' Two dependencies are recorded: this page and the blank master page it uses.
                Dim dependencies(1) As String
                dependencies(0) = "~/admin/Dialog/selectcolumntype.aspx"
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
                ' The cast throws when the profile is some other type, and it returns Nothing when
                ' there is no profile.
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
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' No child controls are added, so the delegate has nothing to index and writes every
            ' byte of the content itself.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
        End Sub

        Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            MyBase.WriteUTF8ResourceString(__w, 487654, 297, False)
            ' The query value is HTML-encoded before it is written, so "<b>" shows as the text
            ' &lt;b&gt; and is not read as markup.
            __w.Write(System.Web.HttpUtility.HtmlEncode(Me.Request.QueryString("confirm")))
            MyBase.WriteUTF8ResourceString(__w, 487951, 494, True)
            ' The value sits in a JavaScript string inside an HTML attribute, so it is
            ' JavaScript-encoded first and attribute-encoded second. For example, a'b becomes
            ' a\'b, then a\&#39;b. The browser decodes the attribute back to a\'b, and the script
            ' reads a'b.
            __w.Write(System.Web.HttpUtility.HtmlAttributeEncode(System.Web.HttpUtility.JavaScriptStringEncode(MyBase.GetString("parentId"))))
            __w.Write("','content')"">添加内容栏目</a>" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    <a href=""#"" onclick=""confirm('")
            ' Each of the three links gets the same encoded parentId; only the second argument to
            ' confirm() differs.
            __w.Write(System.Web.HttpUtility.HtmlAttributeEncode(System.Web.HttpUtility.JavaScriptStringEncode(MyBase.GetString("parentId"))))
            __w.Write("','link')"">添加链接栏目</a>" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    <a href=""#"" onclick=""confirm('")
            __w.Write(System.Web.HttpUtility.HtmlAttributeEncode(System.Web.HttpUtility.JavaScriptStringEncode(MyBase.GetString("parentId"))))
            __w.Write("','single')"">添加单页栏目</a>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_selectcolumntype_aspx)
            __ctrl.MasterPageFile = "../blank.Master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The pointer is set before __BuildControlTree so the render method's resource writes
            ' read the loaded string.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' This is a fixed value for this page type and does not vary per request.
            Return -589056634
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal requestContext As System.Web.HttpContext)
            MyBase.ProcessRequest(requestContext)
        End Sub
    End Class
End Namespace
