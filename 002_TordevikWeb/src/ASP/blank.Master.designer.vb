Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_blank_master
    Inherits Global.Tordevik.Web.Manage.blank

    Private __Template_content As Global.System.Web.UI.ITemplate

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/blank.Master"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            __initialized = True
        End If
        MyBase.ContentPlaceHolders.Add("content")
    End Sub

    '''<summary>
    '''Profile 属性。
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance 属性。
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <Global.System.Web.UI.TemplateContainer(GetType(Global.Tordevik.Web.Manage.blank)), _
     Global.System.Web.UI.TemplateInstanceAttribute(Global.System.Web.UI.TemplateInstance.Single)> _
    Public Overridable Property Template_content() As Global.System.Web.UI.ITemplate
        Get
            Return Me.__Template_content
        End Get
        Set(ByVal value As Global.System.Web.UI.ITemplate)
            Me.__Template_content = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control2() As Global.System.Web.UI.HtmlControls.HtmlMeta
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlMeta = New Global.System.Web.UI.HtmlControls.HtmlMeta()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
        ctrl.Content = "text/html; charset=utf-8"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control3() As Global.System.Web.UI.HtmlControls.HtmlTitle
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTitle = New Global.System.Web.UI.HtmlControls.HtmlTitle()
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control4() As Global.System.Web.UI.HtmlControls.HtmlLink
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlLink = New Global.System.Web.UI.HtmlControls.HtmlLink()
        ctrl.Href = "css/style.css"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control5() As Global.System.Web.UI.HtmlControls.HtmlLink
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlLink = New Global.System.Web.UI.HtmlControls.HtmlLink()
        ctrl.Href = "css/pagevalidator.css"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control6() As Global.System.Web.UI.HtmlControls.HtmlLink
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlLink = New Global.System.Web.UI.HtmlControls.HtmlLink()
        ctrl.Href = "css/jquery.treeview.css"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control7() As Global.System.Web.UI.HtmlControls.HtmlLink
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlLink = New Global.System.Web.UI.HtmlControls.HtmlLink()
        ctrl.Href = "css/thickbox.css"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control8() As Global.System.Web.UI.HtmlControls.HtmlLink
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlLink = New Global.System.Web.UI.HtmlControls.HtmlLink()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        ctrl.Href = "css/jquery-ui.css"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control9() As Global.System.Web.UI.HtmlControls.HtmlLink
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlLink = New Global.System.Web.UI.HtmlControls.HtmlLink()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        ctrl.Href = "css/jquery.mcdropdown.min.css"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlscript() As Global.System.Web.UI.WebControls.Literal
        Dim ctrl As Global.System.Web.UI.WebControls.Literal = New Global.System.Web.UI.WebControls.Literal()
        Me.script = ctrl
        ctrl.ID = "script"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlHead1() As Global.System.Web.UI.HtmlControls.HtmlHead
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlHead = New Global.System.Web.UI.HtmlControls.HtmlHead("head")
        Me.Head1 = ctrl
        ctrl.ID = "Head1"
        Dim metaControl As Global.System.Web.UI.HtmlControls.HtmlMeta = Me.__BuildControl__control2()
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(metaControl)
        Dim titleControl As Global.System.Web.UI.HtmlControls.HtmlTitle = Me.__BuildControl__control3()
        parser.AddParsedSubObject(titleControl)
        Dim styleLink As Global.System.Web.UI.HtmlControls.HtmlLink = Me.__BuildControl__control4()
        parser.AddParsedSubObject(styleLink)
        Dim validatorLink As Global.System.Web.UI.HtmlControls.HtmlLink = Me.__BuildControl__control5()
        parser.AddParsedSubObject(validatorLink)
        Dim treeviewLink As Global.System.Web.UI.HtmlControls.HtmlLink = Me.__BuildControl__control6()
        parser.AddParsedSubObject(treeviewLink)
        Dim thickboxLink As Global.System.Web.UI.HtmlControls.HtmlLink = Me.__BuildControl__control7()
        parser.AddParsedSubObject(thickboxLink)
        Dim jqueryUiLink As Global.System.Web.UI.HtmlControls.HtmlLink = Me.__BuildControl__control8()
        parser.AddParsedSubObject(jqueryUiLink)
        Dim dropdownLink As Global.System.Web.UI.HtmlControls.HtmlLink = Me.__BuildControl__control9()
        parser.AddParsedSubObject(dropdownLink)
        Dim scriptLiteral As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlscript()
        parser.AddParsedSubObject(scriptLiteral)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control11() As Global.System.Web.UI.ScriptReference
        Dim ctrl As Global.System.Web.UI.ScriptReference = New Global.System.Web.UI.ScriptReference()
        ctrl.Path = "js/jquery.min.js"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control12() As Global.System.Web.UI.ScriptReference
        Dim ctrl As Global.System.Web.UI.ScriptReference = New Global.System.Web.UI.ScriptReference()
        ctrl.Path = "js/jquery-ui.min.js"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control13() As Global.System.Web.UI.ScriptReference
        Dim ctrl As Global.System.Web.UI.ScriptReference = New Global.System.Web.UI.ScriptReference()
        ctrl.Path = "js/jquery.bgiframe.min.js"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control14() As Global.System.Web.UI.ScriptReference
        Dim ctrl As Global.System.Web.UI.ScriptReference = New Global.System.Web.UI.ScriptReference()
        ctrl.Path = "js/jquery.mcdropdown.min.js"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control15() As Global.System.Web.UI.ScriptReference
        Dim ctrl As Global.System.Web.UI.ScriptReference = New Global.System.Web.UI.ScriptReference()
        ctrl.Path = "js/jquery.cookie.js"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control16() As Global.System.Web.UI.ScriptReference
        Dim ctrl As Global.System.Web.UI.ScriptReference = New Global.System.Web.UI.ScriptReference()
        ctrl.Path = "js/thickbox.pack.js"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control17() As Global.System.Web.UI.ScriptReference
        Dim ctrl As Global.System.Web.UI.ScriptReference = New Global.System.Web.UI.ScriptReference()
        ctrl.Path = "js/dialog.js"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control18() As Global.System.Web.UI.ScriptReference
        Dim ctrl As Global.System.Web.UI.ScriptReference = New Global.System.Web.UI.ScriptReference()
        ctrl.Path = "js/PageValidator.js"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control19() As Global.System.Web.UI.ScriptReference
        Dim ctrl As Global.System.Web.UI.ScriptReference = New Global.System.Web.UI.ScriptReference()
        ctrl.Path = "js/jquery.treeview.pack.js"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control20() As Global.System.Web.UI.ScriptReference
        Dim ctrl As Global.System.Web.UI.ScriptReference = New Global.System.Web.UI.ScriptReference()
        ctrl.Path = "js/jquery.clipboard.js"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control21() As Global.System.Web.UI.ScriptReference
        Dim ctrl As Global.System.Web.UI.ScriptReference = New Global.System.Web.UI.ScriptReference()
        ctrl.Path = "js/datepicker/WdatePicker.js"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control22() As Global.System.Web.UI.ScriptReference
        Dim ctrl As Global.System.Web.UI.ScriptReference = New Global.System.Web.UI.ScriptReference()
        ctrl.Path = "js/jquery.form.js"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control23() As Global.System.Web.UI.ScriptReference
        Dim ctrl As Global.System.Web.UI.ScriptReference = New Global.System.Web.UI.ScriptReference()
        ctrl.Path = "js/jquery.MultiFile.pack.js"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control10(ByVal __ctrl As Global.System.Web.UI.ScriptReferenceCollection)
        Dim jqueryRef As Global.System.Web.UI.ScriptReference = Me.__BuildControl__control11()
        __ctrl.Add(jqueryRef)
        Dim jqueryUiRef As Global.System.Web.UI.ScriptReference = Me.__BuildControl__control12()
        __ctrl.Add(jqueryUiRef)
        Dim bgiframeRef As Global.System.Web.UI.ScriptReference = Me.__BuildControl__control13()
        __ctrl.Add(bgiframeRef)
        Dim dropdownRef As Global.System.Web.UI.ScriptReference = Me.__BuildControl__control14()
        __ctrl.Add(dropdownRef)
        Dim cookieRef As Global.System.Web.UI.ScriptReference = Me.__BuildControl__control15()
        __ctrl.Add(cookieRef)
        Dim thickboxRef As Global.System.Web.UI.ScriptReference = Me.__BuildControl__control16()
        __ctrl.Add(thickboxRef)
        Dim dialogRef As Global.System.Web.UI.ScriptReference = Me.__BuildControl__control17()
        __ctrl.Add(dialogRef)
        Dim validatorRef As Global.System.Web.UI.ScriptReference = Me.__BuildControl__control18()
        __ctrl.Add(validatorRef)
        Dim treeviewRef As Global.System.Web.UI.ScriptReference = Me.__BuildControl__control19()
        __ctrl.Add(treeviewRef)
        Dim clipboardRef As Global.System.Web.UI.ScriptReference = Me.__BuildControl__control20()
        __ctrl.Add(clipboardRef)
        Dim datepickerRef As Global.System.Web.UI.ScriptReference = Me.__BuildControl__control21()
        __ctrl.Add(datepickerRef)
        Dim formRef As Global.System.Web.UI.ScriptReference = Me.__BuildControl__control22()
        __ctrl.Add(formRef)
        Dim multiFileRef As Global.System.Web.UI.ScriptReference = Me.__BuildControl__control23()
        __ctrl.Add(multiFileRef)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlScriptManager1() As Global.System.Web.UI.ScriptManager
        Dim ctrl As Global.System.Web.UI.ScriptManager = New Global.System.Web.UI.ScriptManager()
        Me.ScriptManager1 = ctrl
        ctrl.ID = "ScriptManager1"
        Me.__BuildControl__control10(ctrl.Scripts)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlcontent() As Global.System.Web.UI.WebControls.ContentPlaceHolder
        Dim ctrl As Global.System.Web.UI.WebControls.ContentPlaceHolder = New Global.System.Web.UI.WebControls.ContentPlaceHolder()
        Me.content = ctrl
        ctrl.ID = "content"
        If MyBase.ContentTemplates IsNot Nothing Then
            Me.__Template_content = CType(MyBase.ContentTemplates("content"), Global.System.Web.UI.ITemplate)
        End If
        If Me.__Template_content IsNot Nothing Then
            Me.__Template_content.InstantiateIn(ctrl)
        Else
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    "))
        End If
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlform1() As Global.System.Web.UI.HtmlControls.HtmlForm
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlForm = New Global.System.Web.UI.HtmlControls.HtmlForm()
        Me.form1 = ctrl
        ctrl.ID = "form1"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim manager As Global.System.Web.UI.ScriptManager = Me.__BuildControlScriptManager1()
        parser.AddParsedSubObject(manager)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim placeholder As Global.System.Web.UI.WebControls.ContentPlaceHolder = Me.__BuildControlcontent()
        parser.AddParsedSubObject(placeholder)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    "))
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_blank_master)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        Dim head As Global.System.Web.UI.HtmlControls.HtmlHead = Me.__BuildControlHead1()
        parser.AddParsedSubObject(head)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        Dim form As Global.System.Web.UI.HtmlControls.HtmlForm = Me.__BuildControlform1()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
    End Sub

End Class
End Namespace
