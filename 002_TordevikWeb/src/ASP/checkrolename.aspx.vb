' Builds the page at ~/admin/Roles/checkrolename.aspx on top of the inherited checkrolename class.
' The page consists of a doctype literal, a head holding a title, and a body with one empty form
' stored in form1. The constructor fills three shared fields once. FrameworkInitialize runs on
' every instance: it points the page at the shared string resource, builds the control tree, and
' then registers the file dependencies. Request handling goes straight to the base page.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP

Partial Class admin_roles_checkrolename_aspx
    Inherits Tordevik.Web.Manage.Roles.checkrolename
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by all instances. The first page constructed sets this after loading the string
    ''' resource and the dependency list, so later instances skip that work.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Roles/checkrolename.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' This is a one-element array (upper bound 0), because the page depends only on its
            ' own markup file.
            Dim dependencies As String() = New String(0) {}
            dependencies(0) = "~/admin/Roles/checkrolename.aspx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' CType passes Nothing through, so this is Nothing when the context carries no
            ' profile.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As HtmlTitle
        Dim title As New HtmlTitle()
        Dim parser As IParserAccessor = title
        parser.AddParsedSubObject(New LiteralControl("无标题页"))
        Return title
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As HtmlHead
        Dim head As New HtmlHead("head")
        Dim title As HtmlTitle = __BuildControl__control3()
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(title)
        Return head
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlform1() As HtmlForm
        Dim form As New HtmlForm()
        ' The form is stored in form1 before it is returned, so page code can reach it through the
        ' field instead of searching the tree.
        form1 = form
        form.ID = "form1"
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div>" & vbCrLf & "    " & vbCrLf & "    </div>" & vbCrLf & "    "))
        Return form
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_roles_checkrolename_aspx)
        Me.InitializeCulture()
        Dim parser As IParserAccessor = __ctrl
        ' Children are appended in render order: doctype and html open tag, then head, body open,
        ' form, and finally the closing tags.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"" >" & vbCrLf))
        Dim head As HtmlHead = __BuildControl__control2()
        parser.AddParsedSubObject(head)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        Dim form As HtmlForm = __BuildControlform1()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' This is set before the tree is built so that anything writing from the shared resource
        ' finds it.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        ' A fixed value for this page type, which the page framework uses when checking posted
        ' view state against the page.
        Return 783430533
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
