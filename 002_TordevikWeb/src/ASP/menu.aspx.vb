' Builds a standalone page, with no master page, that renders an XHTML 1.0 Transitional document
' whose head holds the title 无标题页 and whose body holds form1 containing only an empty div. The
' base class is deletemenu, so any request handling beyond this markup comes from that class. As
' in the add-operation page, the constructor loads the shared string resource and dependency list
' once, and FrameworkInitialize builds the tree on every instance.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Partial Class admin_menu_menu_aspx
    Inherits Tordevik.Web.Manage.Menu.deletemenu
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Set once, on first construction; the dependency list built then has one slot (New String(0)
    ''' has index 0 only) naming just this page file, since it uses no master page or user control.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Menu/menu.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(0) {}
            dependencies(0) = "~/admin/Menu/menu.aspx"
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
    Private Function __BuildControlTitle() As HtmlTitle
        Dim title As HtmlTitle = New HtmlTitle()
        Dim parser As IParserAccessor = title
        parser.AddParsedSubObject(New LiteralControl("无标题页"))
        Return title
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHead() As HtmlHead
        ' The constructor argument is the tag name; the head gets no ID here and only the title as
        ' its child.
        Dim head As HtmlHead = New HtmlHead("head")
        Dim title As HtmlTitle = __BuildControlTitle()
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(title)
        Return head
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        Dim form As HtmlForm = New HtmlForm()
        ' Stored in the inherited form1 field so base-class code reaches this form; its content is
        ' only whitespace and an empty div.
        form1 = form
        form.ID = "form1"
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div>" & vbCrLf & "    " & vbCrLf & "    </div>" & vbCrLf & "    "))
        Return form
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal page As admin_menu_menu_aspx)
        Me.InitializeCulture()
        Dim parser As IParserAccessor = page
        ' Literals and controls are added in document order, so the doctype and the html opening
        ' tag come before the head, and the body literals follow it.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"" >" & vbCrLf))
        Dim head As HtmlHead = __BuildControlHead()
        parser.AddParsedSubObject(head)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        Dim form As HtmlForm = __BuildControlform1()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Called before building the tree as in the other page, although the controls here use
        ' only inline literals.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' A fixed value for this page type, used like the other page's when posted view state is
        ' checked.
        Return 783430533
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
