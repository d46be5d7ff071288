Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web
Imports System.Web.Profile
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP
    Public Class admin_ebook_categorylist_aspx
        Inherits Global.Tordevik.Web.Manage.ebook.categorylist
        Implements IRequiresSessionState

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/ebook/categorylist.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/ebook/categorylist.aspx"
                dependencies(1) = "~/admin/list.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As DefaultProfile
            Get
                Return CType(Me.Context.Profile, DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; 书籍类别管理" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControllinkAdd() As HtmlAnchor
            Dim anchor As New HtmlAnchor()
            linkAdd = anchor
            anchor.TemplateControl = Me
            anchor.HRef = "categoryadd.aspx?parnetId=0&returnUrl=categorylist.aspx"
            anchor.ID = "linkAdd"
            Dim anchorParser As IParserAccessor = anchor
            anchorParser.AddParsedSubObject(New LiteralControl(vbCrLf & "        新增类别"))
            Return anchor
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent3(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim anchor As HtmlAnchor = __BuildControllinkAdd()
            parser.AddParsedSubObject(anchor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ServiceReference
            Dim reference As New ServiceReference()
            reference.Path = "../service/ebook.asmx"
            Return reference
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal ctrl As ServiceReferenceCollection)
            Dim reference As ServiceReference = __BuildControl__control3()
            ctrl.Add(reference)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManagerProxy1() As ScriptManagerProxy
            Dim proxy As New ScriptManagerProxy()
            ScriptManagerProxy1 = proxy
            proxy.TemplateControl = Me
            proxy.ID = "ScriptManagerProxy1"
            __BuildControl__control2(proxy.Services)
            Return proxy
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(138502, 591, False))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As Literal
            Dim childs As New Literal()
            childs.TemplateControl = Me
            childs.ID = "childs"
            Return childs
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim childs As Literal = __BuildControl__control6()
            parser.AddParsedSubObject(childs)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </table>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrepeater() As Repeater
            Dim list As New Repeater()
            repeater = list
            list.TemplateControl = Me
            list.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4))
            list.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control5))
            list.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control7))
            list.ID = "repeater"
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent4(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim proxy As ScriptManagerProxy = __BuildControlScriptManagerProxy1()
            parser.AddParsedSubObject(proxy)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(139093, 5655, False))
            Dim list As Repeater = __BuildControlrepeater()
            parser.AddParsedSubObject(list)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(144748, 445, False))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal ctrl As admin_ebook_categorylist_aspx)
            ctrl.Title = ""
            ctrl.MasterPageFile = "../list.master"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("seahchbox", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
            MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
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
            Return -1699880372
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
