' Builds a nested master layout for list screens under main.Master. It declares five placeholders
' for child pages: navigator, seahchbox, menu, contentlist and pages. It gives main.Master only
' two templates. "navigator" wraps the navigator placeholder, and "content" wraps the other four
' inside div blocks with the classes m_handle, m_list and m_pages. Each placeholder builder takes
' the child page's template of the same name when ContentTemplates holds one, and otherwise
' inserts a whitespace literal.
Imports Tordevik.Web
Imports Tordevik.Web.Manage
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Namespace Global.ASP
Public Class admin_list_master
    Inherits Tordevik.Web.Manage.list

    Private __Template_navigator As ITemplate
    Private __Template_seahchbox As ITemplate
    Private __Template_menu As ITemplate
    Private __Template_contentlist As ITemplate
    Private __Template_pages As ITemplate
    Private Shared __initialized As Boolean

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/list.master"
        If Not __initialized Then
            __initialized = True
        End If
        ' Registered in the constructor, before child Content controls are matched against this
        ' master. All five names are valid targets for a child page, but only navigator sits in
        ' the "navigator" template; the other four sit in the "content" template.
        MyBase.ContentPlaceHolders.Add("navigator")
        MyBase.ContentPlaceHolders.Add("seahchbox")
        MyBase.ContentPlaceHolders.Add("menu")
        MyBase.ContentPlaceHolders.Add("contentlist")
        MyBase.ContentPlaceHolders.Add("pages")
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException if the profile is not a DefaultProfile.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    ''' <summary>
    ''' The template stored here is used only if ContentTemplates is Nothing when
    ''' __BuildControlnavigator runs; otherwise the dictionary entry replaces it.
    ''' </summary>
    <TemplateInstance(TemplateInstance.Single), TemplateContainer(GetType(Tordevik.Web.Manage.list))>
    Public Overridable Property Template_navigator As ITemplate
        Get
            Return __Template_navigator
        End Get
        Set(value As ITemplate)
            __Template_navigator = value
        End Set
    End Property

    <TemplateContainer(GetType(Tordevik.Web.Manage.list)), TemplateInstance(TemplateInstance.Single)>
    Public Overridable Property Template_seahchbox As ITemplate
        Get
            Return __Template_seahchbox
        End Get
        Set(value As ITemplate)
            __Template_seahchbox = value
        End Set
    End Property

    <TemplateInstance(TemplateInstance.Single), TemplateContainer(GetType(Tordevik.Web.Manage.list))>
    Public Overridable Property Template_menu As ITemplate
        Get
            Return __Template_menu
        End Get
        Set(value As ITemplate)
            __Template_menu = value
        End Set
    End Property

    <TemplateInstance(TemplateInstance.Single), TemplateContainer(GetType(Tordevik.Web.Manage.list))>
    Public Overridable Property Template_contentlist As ITemplate
        Get
            Return __Template_contentlist
        End Get
        Set(value As ITemplate)
            __Template_contentlist = value
        End Set
    End Property

    <TemplateInstance(TemplateInstance.Single), TemplateContainer(GetType(Tordevik.Web.Manage.list))>
    Public Overridable Property Template_pages As ITemplate
        Get
            Return __Template_pages
        End Get
        Set(value As ITemplate)
            __Template_pages = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlnavigator() As ContentPlaceHolder
        Dim holder As New ContentPlaceHolder()
        ' Assigned to the inherited navigator member so code-behind can find the placeholder once
        ' the "navigator" template has run.
        navigator = holder
        holder.TemplateControl = Me
        holder.ID = "navigator"
        ' When the dictionary exists, the lookup overwrites the field. If the lookup yields
        ' Nothing, the whitespace fallback below is used.
        If MyBase.ContentTemplates IsNot Nothing Then
            __Template_navigator = CType(MyBase.ContentTemplates("navigator"), ITemplate)
        End If
        If __Template_navigator IsNot Nothing Then
            __Template_navigator.InstantiateIn(holder)
        Else
            Dim parser As IParserAccessor = holder
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        End If
        Return holder
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ' Runs inside main.Master's "navigator" region, so this placeholder is nested inside the
        ' outer layout's placeholder of the same name.
        Dim navigatorHolder As ContentPlaceHolder = __BuildControlnavigator()
        parser.AddParsedSubObject(navigatorHolder)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlseahchbox() As ContentPlaceHolder
        Dim holder As New ContentPlaceHolder()
        seahchbox = holder
        holder.TemplateControl = Me
        holder.ID = "seahchbox"
        If MyBase.ContentTemplates IsNot Nothing Then
            ' Same rule as for navigator: a template from the child page wins. Otherwise the
            ' fallback is a line break followed by eight spaces, matching the deeper nesting
            ' inside the "content" template.
            __Template_seahchbox = CType(MyBase.ContentTemplates("seahchbox"), ITemplate)
        End If
        If __Template_seahchbox IsNot Nothing Then
            __Template_seahchbox.InstantiateIn(holder)
        Else
            Dim parser As IParserAccessor = holder
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        End If
        Return holder
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlmenu() As ContentPlaceHolder
        Dim holder As New ContentPlaceHolder()
        menu = holder
        holder.TemplateControl = Me
        holder.ID = "menu"
        If MyBase.ContentTemplates IsNot Nothing Then
            ' Same lookup, for the "menu" key. The result fills the region that
            ' __BuildControlContent2 wraps in the m_handle div.
            __Template_menu = CType(MyBase.ContentTemplates("menu"), ITemplate)
        End If
        If __Template_menu IsNot Nothing Then
            __Template_menu.InstantiateIn(holder)
        Else
            Dim parser As IParserAccessor = holder
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        End If
        Return holder
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcontentlist() As ContentPlaceHolder
        Dim holder As New ContentPlaceHolder()
        contentlist = holder
        holder.TemplateControl = Me
        holder.ID = "contentlist"
        If MyBase.ContentTemplates IsNot Nothing Then
            ' Lookup for "contentlist". This placeholder ends up inside the m_list div.
            __Template_contentlist = CType(MyBase.ContentTemplates("contentlist"), ITemplate)
        End If
        If __Template_contentlist IsNot Nothing Then
            __Template_contentlist.InstantiateIn(holder)
        Else
            Dim parser As IParserAccessor = holder
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        End If
        Return holder
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpages() As ContentPlaceHolder
        Dim holder As New ContentPlaceHolder()
        pages = holder
        holder.TemplateControl = Me
        holder.ID = "pages"
        If MyBase.ContentTemplates IsNot Nothing Then
            ' Lookup for "pages". This placeholder ends up inside the m_pages div.
            __Template_pages = CType(MyBase.ContentTemplates("pages"), ITemplate)
        End If
        If __Template_pages IsNot Nothing Then
            __Template_pages.InstantiateIn(holder)
        Else
            Dim parser As IParserAccessor = holder
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        End If
        Return holder
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(__ctrl As Control)
        ' The literals carry the surrounding HTML: a div opens in the literal before a placeholder
        ' and closes in the literal after it. Reordering these calls would put the closing tags in
        ' the wrong place.
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    " & vbCrLf & "        "))
        Dim searchHolder As ContentPlaceHolder = __BuildControlseahchbox()
        parser.AddParsedSubObject(searchHolder)
        ' Opens the m_handle div just before the menu placeholder. The next literal closes it with
        ' " </div>" and opens m_list.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     " & vbCrLf & "    <div class=""m_handle"">" & vbCrLf & "       "))
        Dim menuHolder As ContentPlaceHolder = __BuildControlmenu()
        parser.AddParsedSubObject(menuHolder)
        parser.AddParsedSubObject(New LiteralControl(" </div>" & vbCrLf & "    <div class=""m_list"">" & vbCrLf & "        "))
        Dim listHolder As ContentPlaceHolder = __BuildControlcontentlist()
        parser.AddParsedSubObject(listHolder)
        ' Closes m_list and opens m_pages. The final literal closes m_pages, so the four regions
        ' render in the order search box, menu, list, pages.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div class=""m_pages"">" & vbCrLf & "        "))
        Dim pagesHolder As ContentPlaceHolder = __BuildControlpages()
        parser.AddParsedSubObject(pagesHolder)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(__ctrl As admin_list_master)
        __ctrl.MasterPageFile = "main.Master"
        ' Deferred templates for main.Master: "navigator" holds only the navigator placeholder,
        ' while "content" holds the other four with their div markup.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' All literals in this layout are built from inline strings, so the tree is built without
        ' setting a string resource pointer.
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
