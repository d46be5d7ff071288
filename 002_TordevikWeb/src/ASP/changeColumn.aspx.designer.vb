Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_dialog_changecolumn_aspx
    Inherits Global.Tordevik.Web.Manage.Dialog.changeColumn
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/admin/Dialog/changeColumn.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/admin/Dialog/changeColumn.aspx"
            dependencies(1) = "~/admin/blank.Master"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile 属性。
    '''</summary>
    '''<remarks>
    '''自动生成的属性提供器。
    '''</remarks>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance 属性。
    '''</summary>
    '''<remarks>
    '''自动生成的属性。
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhidNowColumnID() As Global.System.Web.UI.WebControls.HiddenField
        Dim ctrl As Global.System.Web.UI.WebControls.HiddenField = New Global.System.Web.UI.WebControls.HiddenField()
        Me.hidNowColumnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidNowColumnID"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLiteralNowColumn() As Global.System.Web.UI.WebControls.Literal
        Dim ctrl As Global.System.Web.UI.WebControls.Literal = New Global.System.Web.UI.WebControls.Literal()
        Me.LiteralNowColumn = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "LiteralNowColumn"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldrpColumnPurpose() As Global.System.Web.UI.WebControls.DropDownList
        Dim ctrl As Global.System.Web.UI.WebControls.DropDownList = New Global.System.Web.UI.WebControls.DropDownList()
        Me.drpColumnPurpose = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpColumnPurpose"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(200.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlokButton() As Global.Tordevik.Control.Button
        Dim ctrl As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        Me.okButton = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "okButton"
        ctrl.Text = "提 交"
        ctrl.OnClientClick = "oks();"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlcancelButton() As Global.Tordevik.Control.Button
        Dim ctrl As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        Me.cancelButton = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "cancelButton"
        ctrl.Text = "取 消"
        ctrl.OnClientClick = "cancel();"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlsummary1() As Global.Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorSummary = New Global.Tordevik.Control.Validator.ValidatorSummary()
        Me.summary1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "summary1"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim hiddenField As Global.System.Web.UI.WebControls.HiddenField = Me.__BuildControlhidNowColumnID()
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(hiddenField)
        Dim nowColumnLiteral As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlLiteralNowColumn()
        parser.AddParsedSubObject(nowColumnLiteral)
        Dim purposeList As Global.System.Web.UI.WebControls.DropDownList = Me.__BuildControldrpColumnPurpose()
        parser.AddParsedSubObject(purposeList)
        Dim okBtn As Global.Tordevik.Control.Button = Me.__BuildControlokButton()
        parser.AddParsedSubObject(okBtn)
        Dim cancelBtn As Global.Tordevik.Control.Button = Me.__BuildControlcancelButton()
        parser.AddParsedSubObject(cancelBtn)
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        __ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal __w As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
        __w.Write(vbCrLf & "<script language=""javascript"" type=""text/javascript"">" & vbCrLf & "function oks()" & vbCrLf & "{" & vbCrLf & "    if($get(""")
        __w.Write(Me.drpColumnPurpose.ClientID)
        __w.Write(""").value ==$get(""")
        __w.Write(Me.hidNowColumnID.ClientID)
        __w.Write(""").value)" & vbCrLf & "    {" & vbCrLf & "        alert(""您要转移的目标栏目与当前栏目相同。"");" & vbCrLf & "    }" & vbCrLf & "    else if($get(""")
        __w.Write(Me.drpColumnPurpose.ClientID)
        __w.Write(""").value ==0)" & vbCrLf & "    {" & vbCrLf & "        alert(""您还没有选择栏目。"");" & vbCrLf & "    }" & vbCrLf & "    else" & vbCrLf & "    {" & vbCrLf & "       ok($get(""")
        __w.Write(Me.drpColumnPurpose.ClientID)
        Me.WriteUTF8ResourceString(__w, 476187, 357, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    目的栏目</td>" & vbCrLf & "                <td>")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>            " & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""3"" align=""center"">" & vbCrLf & "    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_changecolumn_aspx)
        __ctrl.MasterPageFile = "../blank.Master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        Me.AddContentTemplate("content", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return 601589836
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
