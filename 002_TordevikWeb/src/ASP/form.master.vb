' Builds a nested master layout that exposes "navigator" and "content" placeholders to child pages
' and fills the regions of the same names in main.Master. The constructor registers both
' placeholder names. FrameworkInitialize sets the string resource pointer and gives main.Master
' two deferred templates. When main.Master instantiates a template, this master creates its own
' placeholder of the same name. It fills that placeholder with the child page's matching template
' if there is one, and otherwise with a whitespace literal.
Imports Tordevik.Web
Imports Tordevik.Web.Manage
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Namespace Global.ASP
Public Class admin_form_master
    Inherits Tordevik.Web.Manage.form

    Private __Template_navigator As ITemplate
    Private __Template_content As ITemplate
    ''' <summary>
    ''' Shared flag, so only the first constructed instance reads the string resource.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/form.master"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            __initialized = True
        End If
        ' Registered in the constructor, before any child Content control is matched against this
        ' master, so a child page can supply content for these two names.
        MyBase.ContentPlaceHolders.Add("navigator")
        MyBase.ContentPlaceHolders.Add("content")
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    ''' <summary>
    ''' A template can also be assigned here, but __BuildControlnavigator replaces it from
    ''' ContentTemplates whenever that dictionary exists.
    ''' </summary>
    <TemplateInstance(TemplateInstance.Single), TemplateContainer(GetType(Tordevik.Web.Manage.form))>
    Public Overridable Property Template_navigator As ITemplate
        Get
            Return __Template_navigator
        End Get
        Set(value As ITemplate)
            __Template_navigator = value
        End Set
    End Property

    <TemplateInstance(TemplateInstance.Single), TemplateContainer(GetType(Tordevik.Web.Manage.form))>
    Public Overridable Property Template_content As ITemplate
        Get
            Return __Template_content
        End Get
        Set(value As ITemplate)
            __Template_content = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlnavigator() As ContentPlaceHolder
        Dim holder As New ContentPlaceHolder()
        ' Assigned to the inherited navigator member so code-behind can reach the placeholder.
        navigator = holder
        holder.TemplateControl = Me
        holder.ID = "navigator"
        ' When ContentTemplates exists, its entry overwrites any template set through
        ' Template_navigator, even if the lookup yields Nothing. The property value survives only
        ' when the dictionary is Nothing.
        If MyBase.ContentTemplates IsNot Nothing Then
            __Template_navigator = CType(MyBase.ContentTemplates("navigator"), ITemplate)
        End If
        If __Template_navigator IsNot Nothing Then
            __Template_navigator.InstantiateIn(holder)
        Else
            ' Fallback when no child supplies navigator content: the placeholder holds only blank
            ' lines and indentation.
            Dim parser As IParserAccessor = holder
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "    "))
        End If
        Return holder
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ' Built while main.Master instantiates its "navigator" template, so this master's region
        ' sits inside the outer layout's region of the same name.
        Dim navigatorHolder As ContentPlaceHolder = __BuildControlnavigator()
        parser.AddParsedSubObject(navigatorHolder)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcontent() As ContentPlaceHolder
        Dim holder As New ContentPlaceHolder()
        content = holder
        holder.TemplateControl = Me
        holder.ID = "content"
        If MyBase.ContentTemplates IsNot Nothing Then
            __Template_content = CType(MyBase.ContentTemplates("content"), ITemplate)
        End If
        ' Same choice as for navigator: the child's template if one is found, otherwise a single
        ' whitespace literal.
        If __Template_content IsNot Nothing Then
            __Template_content.InstantiateIn(holder)
        Else
            Dim parser As IParserAccessor = holder
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        End If
        Return holder
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim contentHolder As ContentPlaceHolder = __BuildControlcontent()
        parser.AddParsedSubObject(contentHolder)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(__ctrl As admin_form_master)
        __ctrl.MasterPageFile = "main.Master"
        ' Both templates are deferred. Their build methods run only when main.Master places them,
        ' and that is when the inner placeholders and the child content are created.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
