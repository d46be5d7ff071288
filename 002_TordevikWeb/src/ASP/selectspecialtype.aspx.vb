' Renders a dialog on ../blank.Master that offers two choices, each an anchor whose onclick calls
' confirm with the parentId value and a type of 'content' or 'link'. The content template adds no
' child controls, and __RenderContent1 writes a resource markup block followed by the two anchors.
' EncodeScriptArgument makes the parentId value fit inside both the single-quoted script argument
' and the double-quoted onclick attribute.
Imports Tordevik.Web
Imports System.Web.UI

Namespace Global.ASP
    Public Class admin_dialog_selectspecialtype_aspx
        Inherits Tordevik.Web.Manage.Dialog.selectspecialtype
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Dialog/selectspecialtype.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/admin/Dialog/selectspecialtype.aspx"
                dependencies(1) = "~/admin/blank.Master"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' With no children, this render delegate is the container's only output.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
        End Sub

        Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            ' The literal written after each value closes a single-quoted argument and then a
            ' double-quoted attribute, so the value lands inside both.
            MyBase.WriteUTF8ResourceString(__w, 510596, 400, True)
            __w.Write(EncodeScriptArgument(MyBase.GetString("parentId")))
            ' The first anchor passes 'content' and is labelled "ordinary special topic"; the
            ' second passes 'link' and is labelled "external link".
            __w.Write("','content')"">普通专题</a></td>" & vbCrLf & "                    <td><a href=""#"" onclick=""confirm('")
            __w.Write(EncodeScriptArgument(MyBase.GetString("parentId")))
            __w.Write("','link')"">外部链接</a></td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "            </div>" & vbCrLf & vbCrLf)
        End Sub

        ''' <summary>
        ''' Script encoding runs first because the value is a script string nested inside an HTML
        ''' attribute, and the browser undoes the attribute encoding before running the script. For
        ''' example, a double quote becomes \" after JavaScriptStringEncode and \&amp;quot; after
        ''' HtmlAttributeEncode; the browser turns that back into \", which the script reads as a
        ''' plain quote.
        ''' </summary>
        Private Shared Function EncodeScriptArgument(ByVal value As String) As String
            Return System.Web.HttpUtility.HtmlAttributeEncode(System.Web.HttpUtility.JavaScriptStringEncode(value))
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_selectspecialtype_aspx)
            __ctrl.MasterPageFile = "../blank.Master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            ' Binds __BuildControlContent1 to the master page's "content" placeholder.
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The pointer is set before the tree is built, because render writes a resource span
            ' through it.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1149999550
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
