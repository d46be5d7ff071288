Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_dialog_selectreleaselabel_aspx
    Inherits Global.Tordevik.Web.Manage.Dialog.selectreleaselabel
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/admin/Dialog/selectreleaselabel.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/admin/Dialog/selectreleaselabel.aspx"
            dependencies(1) = "~/admin/blank.Master"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.System.Web.UI.ServiceReference
        Dim reference As New Global.System.Web.UI.ServiceReference()
        reference.Path = "../service/label.asmx"
        Return reference
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.System.Web.UI.ServiceReferenceCollection)
        Dim reference As Global.System.Web.UI.ServiceReference = Me.__BuildControl__control3()
        __ctrl.Add(reference)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManagerProxy1() As Global.System.Web.UI.ScriptManagerProxy
        Dim proxy As New Global.System.Web.UI.ScriptManagerProxy()
        ScriptManagerProxy1 = proxy
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy1"
        Me.__BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListLabel() As Global.System.Web.UI.WebControls.DropDownList
        Dim dropDown As New Global.System.Web.UI.WebControls.DropDownList()
        DropDownListLabel = dropDown
        dropDown.TemplateControl = Me
        dropDown.ApplyStyleSheetSkin(Me)
        dropDown.ID = "DropDownListLabel"
        dropDown.AutoPostBack = True
        RemoveHandler dropDown.SelectedIndexChanged, AddressOf MyBase.DropDownListLabel_SelectedIndexChanged
        AddHandler dropDown.SelectedIndexChanged, AddressOf MyBase.DropDownListLabel_SelectedIndexChanged
        Return dropDown
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        literal.TemplateControl = Me
        literal.ID = "LiteralPropertyName"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Global.System.Web.UI.WebControls.Literal
        Dim literal As New Global.System.Web.UI.WebControls.Literal()
        literal.TemplateControl = Me
        literal.ID = "LiteralPropertyValue"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""textright"" style=""width: 200px"">" & vbCrLf & "                            <nobr>" & vbCrLf & "                            "))
        Dim nameLiteral As Global.System.Web.UI.WebControls.Literal = Me.__BuildControl__control5()
        parser.AddParsedSubObject(nameLiteral)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</nobr>" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
        Dim valueLiteral As Global.System.Web.UI.WebControls.Literal = Me.__BuildControl__control6()
        parser.AddParsedSubObject(valueLiteral)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRepeaterProperties() As Global.System.Web.UI.WebControls.Repeater
        Dim repeater As New Global.System.Web.UI.WebControls.Repeater()
        RepeaterProperties = repeater
        repeater.TemplateControl = Me
        repeater.ItemTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control4))
        repeater.ID = "RepeaterProperties"
        RemoveHandler repeater.ItemDataBound, AddressOf MyBase.RepeaterProperties_ItemDataBound
        AddHandler repeater.ItemDataBound, AddressOf MyBase.RepeaterProperties_ItemDataBound
        Return repeater
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlokButton() As Global.System.Web.UI.WebControls.Button
        Dim button As New Global.System.Web.UI.WebControls.Button()
        okButton = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "okButton"
        button.Text = "提 交"
        button.OnClientClick = "return prepareData();"
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlcancelButton() As Global.System.Web.UI.WebControls.Button
        Dim button As New Global.System.Web.UI.WebControls.Button()
        cancelButton = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "cancelButton"
        button.Text = "取 消"
        button.OnClientClick = "return cancel();"
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim proxy As Global.System.Web.UI.ScriptManagerProxy = Me.__BuildControlScriptManagerProxy1()
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(proxy)
        Dim dropDown As Global.System.Web.UI.WebControls.DropDownList = Me.__BuildControlDropDownListLabel()
        parser.AddParsedSubObject(dropDown)
        Dim repeater As Global.System.Web.UI.WebControls.Repeater = Me.__BuildControlRepeaterProperties()
        parser.AddParsedSubObject(repeater)
        Dim okButtonControl As Global.System.Web.UI.WebControls.Button = Me.__BuildControlokButton()
        parser.AddParsedSubObject(okButtonControl)
        Dim cancelButtonControl As Global.System.Web.UI.WebControls.Button = Me.__BuildControlcancelButton()
        parser.AddParsedSubObject(cancelButtonControl)
        __ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal __w As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        var labelListId = """)
        __w.Write(DropDownListLabel.ClientID)
        __w.Write(""";" & vbCrLf & "         " & vbCrLf & "        var selectedProperties = new Array();" & vbCrLf & "        var maxIndex = ")
        __w.Write(index)
        MyBase.WriteUTF8ResourceString(__w, 499520, 3065, False)
        __w.Write(MyBase.GetInt("width", 500))
        __w.Write("-50;" & vbCrLf & "            var height=")
        __w.Write(MyBase.GetInt("height", 400))
        MyBase.WriteUTF8ResourceString(__w, 502585, 2323, False)
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "            <tr>" & vbCrLf & "                <td align=""center"" colspan=""2"">" & vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_selectreleaselabel_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "../blank.Master"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("content", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1834697727
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
