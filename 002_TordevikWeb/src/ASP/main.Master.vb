' Builds the admin master layout: an XHTML page whose head holds a content-type meta, an empty
' title, no-cache metas, six stylesheets and a script literal. Its body holds one server form with
' a ScriptManager and two content slots, navigator and content. FrameworkInitialize drives the
' build through __BuildControlTree, which calls the head and form builders, and these in turn call
' the smaller per-control builders. Each builder creates one control, configures it and returns it
' for its parent to append. The constructor has to run first, because it registers the slot names
' that content pages are matched against and loads the shared string resource.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Tordevik.Web.Manage

Namespace Global.ASP
''' <summary>
''' The builders store each named control in the member of the same name (script, ScriptManager1,
''' navigator, content, form1). Code that runs after FrameworkInitialize can use those controls
''' directly.
''' </summary>
Public Class admin_main_master
    Inherits main

    ''' <summary>
    ''' Per-instance template slots. They are set through the public properties or, during building,
    ''' from the content page's ContentTemplates entry under the same key.
    ''' </summary>
    Private __Template_navigator As ITemplate
    Private __Template_content As ITemplate
    ''' <summary>
    ''' Shared by all instances: the first constructor call reads the resource and sets the flag, so
    ''' later instances skip the read and reuse the same object.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object

    <DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/main.Master"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            __initialized = True
        End If
        ' Runs on every instance, not only the first. Content controls in a page are matched to
        ' these two names, so a ContentPlaceHolderID other than navigator or content has no slot
        ' here.
        MyBase.ContentPlaceHolders.Add("navigator")
        MyBase.ContentPlaceHolders.Add("content")
    End Sub

    ''' <summary>
    ''' CType on a reference type throws InvalidCastException if the request's profile is not a
    ''' DefaultProfile.
    ''' </summary>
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

    ''' <summary>
    ''' A template set through this property survives only when the page has no ContentTemplates
    ''' dictionary. When that dictionary exists, __BuildControlnavigator overwrites the field with
    ''' the dictionary's entry, or with Nothing if the key is absent.
    ''' </summary>
    <TemplateContainer(GetType(main))> _
    <TemplateInstanceAttribute(TemplateInstance.Single)> _
    Public Overridable Property Template_navigator() As ITemplate
        Get
            Return __Template_navigator
        End Get
        Set(ByVal value As ITemplate)
            __Template_navigator = value
        End Set
    End Property

    ''' <summary>
    ''' Same rule as Template_navigator: __BuildControlcontent replaces this value whenever
    ''' ContentTemplates is not Nothing.
    ''' </summary>
    <TemplateInstanceAttribute(TemplateInstance.Single)> _
    <TemplateContainer(GetType(main))> _
    Public Overridable Property Template_content() As ITemplate
        Get
            Return __Template_content
        End Get
        Set(ByVal value As ITemplate)
            __Template_content = value
        End Set
    End Property

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As HtmlMeta
        Dim meta As New HtmlMeta()
        ' http-equiv is written as a raw attribute through IAttributeAccessor, while Content
        ' supplies the value. The pair renders as a content-type meta declaring UTF-8.
        CType(meta, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
        meta.Content = "text/html; charset=utf-8"
        Return meta
    End Function

    ''' <summary>
    ''' Left empty so the title text can be supplied at run time through Page.Title, which writes
    ''' into the head's HtmlTitle child.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As HtmlTitle
        Dim title As New HtmlTitle()
        Return title
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As HtmlMeta
        Dim meta As New HtmlMeta()
        CType(meta, IAttributeAccessor).SetAttribute("http-equiv", "expires")
        meta.Content = "0"
        Return meta
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As HtmlMeta
        Dim meta As New HtmlMeta()
        CType(meta, IAttributeAccessor).SetAttribute("http-equiv", "pragma")
        meta.Content = "no-cache"
        Return meta
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As HtmlMeta
        Dim meta As New HtmlMeta()
        CType(meta, IAttributeAccessor).SetAttribute("http-equiv", "Cache-Control")
        meta.Content = "no-cache,   must-revalidate"
        Return meta
    End Function

    ''' <summary>
    ''' Each stylesheet builder produces one link with a relative href. The links render in the
    ''' order they are appended to the head, so a later sheet wins over an earlier rule of equal
    ''' specificity.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "css/style.css"
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return link
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control9() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "css/pagevalidator.css"
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return link
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control10() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "css/jquery.treeview.css"
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return link
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control11() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "css/thickbox.css"
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return link
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As HtmlLink
        Dim link As New HtmlLink()
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        link.Href = "css/jquery-ui.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return link
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As HtmlLink
        Dim link As New HtmlLink()
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        link.Href = "css/jquery.mcdropdown.min.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return link
    End Function

    ''' <summary>
    ''' An empty Literal placed inside the head and kept in the member script. Code running after
    ''' the build can inject markup into the head through its Text property.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlscript() As Literal
        Dim scriptLiteral As New Literal()
        script = scriptLiteral
        scriptLiteral.ID = "script"
        Return scriptLiteral
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As HtmlHead
        ' Children render in the order added: the content-type meta first, then the title, the
        ' cache tags, the stylesheets, and the script slot last.
        Dim head As New HtmlHead("head")
        Dim contentTypeMeta As HtmlMeta = __BuildControl__control3()
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(contentTypeMeta)
        Dim title As HtmlTitle = __BuildControl__control4()
        parser.AddParsedSubObject(title)
        Dim expiresMeta As HtmlMeta = __BuildControl__control5()
        parser.AddParsedSubObject(expiresMeta)
        Dim pragmaMeta As HtmlMeta = __BuildControl__control6()
        parser.AddParsedSubObject(pragmaMeta)
        Dim cacheControlMeta As HtmlMeta = __BuildControl__control7()
        parser.AddParsedSubObject(cacheControlMeta)
        Dim styleLink As HtmlLink = __BuildControl__control8()
        parser.AddParsedSubObject(styleLink)
        Dim pageValidatorLink As HtmlLink = __BuildControl__control9()
        parser.AddParsedSubObject(pageValidatorLink)
        Dim treeviewLink As HtmlLink = __BuildControl__control10()
        parser.AddParsedSubObject(treeviewLink)
        Dim thickboxLink As HtmlLink = __BuildControl__control11()
        parser.AddParsedSubObject(thickboxLink)
        Dim jqueryUiLink As HtmlLink = __BuildControl__control12()
        parser.AddParsedSubObject(jqueryUiLink)
        Dim mcDropdownLink As HtmlLink = __BuildControl__control13()
        parser.AddParsedSubObject(mcDropdownLink)
        Dim scriptLiteral As Literal = __BuildControlscript()
        parser.AddParsedSubObject(scriptLiteral)
        Return head
    End Function

    ''' <summary>
    ''' Each script builder sets only a relative Path and no Name, so the reference points to a file
    ''' rather than an embedded resource.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As ScriptReference
        Dim reference As New ScriptReference()
        reference.Path = "js/jquery.min.js"
        Return reference
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control16() As ScriptReference
        Dim reference As New ScriptReference()
        reference.Path = "js/jquery-ui.min.js"
        Return reference
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control17() As ScriptReference
        Dim reference As New ScriptReference()
        reference.Path = "js/jquery.bgiframe.min.js"
        Return reference
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control18() As ScriptReference
        Dim reference As New ScriptReference()
        reference.Path = "js/jquery.mcdropdown.min.js"
        Return reference
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control19() As ScriptReference
        Dim reference As New ScriptReference()
        reference.Path = "js/jquery.cookie.js"
        Return reference
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control20() As ScriptReference
        Dim reference As New ScriptReference()
        reference.Path = "js/thickbox.pack.js"
        Return reference
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control21() As ScriptReference
        Dim reference As New ScriptReference()
        reference.Path = "js/dialog.js"
        Return reference
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control22() As ScriptReference
        Dim reference As New ScriptReference()
        reference.Path = "js/PageValidator.js"
        Return reference
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control23() As ScriptReference
        Dim reference As New ScriptReference()
        reference.Path = "js/jquery.treeview.pack.js"
        Return reference
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control24() As ScriptReference
        Dim reference As New ScriptReference()
        reference.Path = "js/jquery.clipboard.js"
        Return reference
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control25() As ScriptReference
        Dim reference As New ScriptReference()
        reference.Path = "js/jqueryprogressbar.js"
        Return reference
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control26() As ScriptReference
        Dim reference As New ScriptReference()
        reference.Path = "ckeditor/ckeditor.js"
        Return reference
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control27() As ScriptReference
        Dim reference As New ScriptReference()
        reference.Path = "ckfinder/ckfinder.js"
        Return reference
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control28() As ScriptReference
        Dim reference As New ScriptReference()
        reference.Path = "js/datepicker/WdatePicker.js"
        Return reference
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control29() As ScriptReference
        Dim reference As New ScriptReference()
        reference.Path = "js/jquery.form.js"
        Return reference
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control30() As ScriptReference
        Dim reference As New ScriptReference()
        reference.Path = "js/jquery.MultiFile.js"
        Return reference
    End Function

    ''' <summary>
    ''' The ScriptManager emits these references in collection order: jquery.min.js first, then
    ''' jquery-ui.min.js, then the jquery.* files and the rest. Moving a jquery.* file above
    ''' jquery.min.js would make it load before jQuery is defined.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control14(ByVal __ctrl As ScriptReferenceCollection)
        Dim jqueryScript As ScriptReference = __BuildControl__control15()
        __ctrl.Add(jqueryScript)
        Dim jqueryUiScript As ScriptReference = __BuildControl__control16()
        __ctrl.Add(jqueryUiScript)
        Dim bgiframeScript As ScriptReference = __BuildControl__control17()
        __ctrl.Add(bgiframeScript)
        Dim mcDropdownScript As ScriptReference = __BuildControl__control18()
        __ctrl.Add(mcDropdownScript)
        Dim cookieScript As ScriptReference = __BuildControl__control19()
        __ctrl.Add(cookieScript)
        Dim thickboxScript As ScriptReference = __BuildControl__control20()
        __ctrl.Add(thickboxScript)
        Dim dialogScript As ScriptReference = __BuildControl__control21()
        __ctrl.Add(dialogScript)
        Dim pageValidatorScript As ScriptReference = __BuildControl__control22()
        __ctrl.Add(pageValidatorScript)
        Dim treeviewScript As ScriptReference = __BuildControl__control23()
        __ctrl.Add(treeviewScript)
        Dim clipboardScript As ScriptReference = __BuildControl__control24()
        __ctrl.Add(clipboardScript)
        Dim progressBarScript As ScriptReference = __BuildControl__control25()
        __ctrl.Add(progressBarScript)
        Dim ckeditorScript As ScriptReference = __BuildControl__control26()
        __ctrl.Add(ckeditorScript)
        Dim ckfinderScript As ScriptReference = __BuildControl__control27()
        __ctrl.Add(ckfinderScript)
        Dim datePickerScript As ScriptReference = __BuildControl__control28()
        __ctrl.Add(datePickerScript)
        Dim formScript As ScriptReference = __BuildControl__control29()
        __ctrl.Add(formScript)
        Dim multiFileScript As ScriptReference = __BuildControl__control30()
        __ctrl.Add(multiFileScript)
    End Sub

    ''' <summary>
    ''' The Scripts list is filled before the manager is returned, so it is complete by the time the
    ''' form appends the manager.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim manager As New ScriptManager()
        ScriptManager1 = manager
        manager.ID = "ScriptManager1"
        ' Scripts is the manager's own collection, so items are added to it in place.
        __BuildControl__control14(manager.Scripts)
        Return manager
    End Function

    ''' <summary>
    ''' The template comes from ContentTemplates under the key "navigator" whenever that dictionary
    ''' exists. Example: a content page that supplies only "content" has a non-null dictionary
    ''' without this key, so the field becomes Nothing and the slot receives only a line break and
    ''' spaces.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlnavigator() As ContentPlaceHolder
        Dim placeHolder As New ContentPlaceHolder()
        navigator = placeHolder
        placeHolder.ID = "navigator"
        If MyBase.ContentTemplates IsNot Nothing Then
            __Template_navigator = CType(MyBase.ContentTemplates("navigator"), ITemplate)
        End If
        If __Template_navigator IsNot Nothing Then
            ' InstantiateIn creates the content page's controls as children of this placeholder,
            ' so they render where the placeholder sits in the form.
            __Template_navigator.InstantiateIn(placeHolder)
        Else
            Dim parser As IParserAccessor = placeHolder
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        End If
        Return placeHolder
    End Function

    ''' <summary>
    ''' Same steps as the navigator builder, keyed on "content" and writing __Template_content. The
    ''' fallback differs only in the width of its whitespace.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlcontent() As ContentPlaceHolder
        Dim placeHolder As New ContentPlaceHolder()
        content = placeHolder
        placeHolder.ID = "content"
        If MyBase.ContentTemplates IsNot Nothing Then
            __Template_content = CType(MyBase.ContentTemplates("content"), ITemplate)
        End If
        ' With no template, the slot gets only whitespace, so a page that fills neither slot
        ' renders an empty form body apart from the ScriptManager output.
        If __Template_content IsNot Nothing Then
            __Template_content.InstantiateIn(placeHolder)
        Else
            Dim parser As IParserAccessor = placeHolder
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        End If
        Return placeHolder
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlform1() As HtmlForm
        Dim form As New HtmlForm()
        form1 = form
        form.ID = "form1"
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ' The ScriptManager sits inside the server form, as ASP.NET requires, and ahead of both
        ' slots. It must appear before any content-page control that needs it.
        Dim manager As ScriptManager = __BuildControlScriptManager1()
        parser.AddParsedSubObject(manager)
        ' The navigator slot is wrapped in the m_position div. The content slot follows after that
        ' div closes, outside it.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        "))
        Dim navigatorHolder As ContentPlaceHolder = __BuildControlnavigator()
        parser.AddParsedSubObject(navigatorHolder)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim contentHolder As ContentPlaceHolder = __BuildControlcontent()
        parser.AddParsedSubObject(contentHolder)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return form
    End Function

    ''' <summary>
    ''' Appends the whole document in order: the doctype and opening html tag as one literal, the
    ''' head control, the body opening with its zero top margin, the form, and then the closing
    ''' tags. Reordering these calls reorders the output.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_main_master)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        Dim head As HtmlHead = __BuildControl__control2()
        parser.AddParsedSubObject(head)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body id=""m_body"" style=""margin-top: 0px"">" & vbCrLf & "    "))
        Dim form As HtmlForm = __BuildControlform1()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Base initialization runs first. Then the shared string resource, read once by the first
    ''' constructor call, is attached to this instance before the control tree is built.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
