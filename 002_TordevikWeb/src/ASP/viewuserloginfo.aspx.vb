' Builds the log-entry detail page at ~/admin/Log/viewuserloginfo.aspx inside ../form.master. The
' first constructor loads the shared string resource and wraps the page, both master files and the
' footer control as dependencies. FrameworkInitialize sets the resource pointer first, then
' registers two templates: a "navigator" breadcrumb and a "content" table. The table holds eight
' empty literals, stored in inherited fields for the base class to fill, and two buttons wired to
' the inherited btnDel_Click and btnBack_Click. IRequiresSessionState gives read-write session
' state.
Imports Tordevik.Web
Namespace Global.ASP
    ''' <summary>
    ''' Page showing one user log entry, with delete and back buttons. The literals and handlers are
    ''' inherited from Tordevik.Web.Manage.Log.viewuserloginfo.
    ''' </summary>
    Public Class admin_log_viewuserloginfo_aspx
        Inherits Tordevik.Web.Manage.Log.viewuserloginfo
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Shared across instances and loaded once. It backs the resource-based literal that opens
        ''' the content table.
        ''' </summary>
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Log/viewuserloginfo.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' Four slots, indices 0 to 3, for the four paths below.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/admin/Log/viewuserloginfo.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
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

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Breadcrumb for the "navigator" placeholder. The relative link resolves to
            ' userlog.aspx in ~/admin/Log/.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;<a href=""userlog.aspx"">用户日志管理</a> &gt;查看日志 " & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllabTitle() As System.Web.UI.WebControls.Literal
            Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            ' The inherited labTitle field is set to this instance before configuration, so base
            ' code writes into the rendered control.
            labTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "labTitle"
            ' Every literal on this page starts empty. If the base class sets no text, the cell
            ' renders blank.
            ctrl.Text = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllabContent() As System.Web.UI.WebControls.Literal
            Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            ' Filled like labTitle. Its cell spans three columns because the pair rows below have
            ' four cells.
            labContent = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "labContent"
            ctrl.Text = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllabID() As System.Web.UI.WebControls.Literal
            Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            ' Together with labUser, fills the first pair row: label, value, label, value.
            labID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "labID"
            ctrl.Text = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllabUser() As System.Web.UI.WebControls.Literal
            Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            labUser = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "labUser"
            ctrl.Text = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllabManage() As System.Web.UI.WebControls.Literal
            Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            ' Sits in the value cell after the first label of the third row. The next cell pair
            ' holds labType.
            labManage = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "labManage"
            ctrl.Text = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllabType() As System.Web.UI.WebControls.Literal
            Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            labType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "labType"
            ctrl.Text = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllabTime() As System.Web.UI.WebControls.Literal
            Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            ' Shares the last row with labIP, again as two label/value pairs.
            labTime = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "labTime"
            ctrl.Text = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllabIP() As System.Web.UI.WebControls.Literal
            Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            labIP = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "labIP"
            ctrl.Text = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnDel() As Tordevik.Control.Button
            Dim ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
            btnDel = ctrl
            ctrl.TemplateControl = Me
            ' Only the buttons apply the theme skin; the literals above do not.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnDel"
            ' Both buttons here set EnableClientValidate to False. The setuserinroles page leaves
            ' it unset on its buttons.
            ctrl.EnableClientValidate = False
            ctrl.Text = "删 除"
            ' Removing before adding leaves a single subscription, so one click calls btnDel_Click
            ' once.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnDel_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnDel_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
            btnBack = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnBack"
            ctrl.EnableClientValidate = False
            ctrl.Text = "返 回"
            ' Same single-subscription pattern for the back handler.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Opens the content table with markup sliced from the string resource at this offset
            ' and length. It depends on SetStringResourcePointer having run first.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(569624, 455, False))
            Dim titleLiteral As System.Web.UI.WebControls.Literal = __BuildControllabTitle()
            parser.AddParsedSubObject(titleLiteral)
            ' Closes the title row and opens the content row. The value cell spans 3 so the row
            ' matches the four-cell rows below.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "            <tr>" & vbCrLf &
                "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                "                    日志内容：" & vbCrLf &
                "                </td>" & vbCrLf &
                "                <td colspan=""3"">" & vbCrLf &
                "                "))
            Dim contentLiteral As System.Web.UI.WebControls.Literal = __BuildControllabContent()
            parser.AddParsedSubObject(contentLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "            <tr>" & vbCrLf &
                "                 <td width=""9%"" class=""textright"">" & vbCrLf &
                "                      日志编号：" & vbCrLf &
                "                </td>" & vbCrLf &
                "                <td>" & vbCrLf &
                "                    "))
            ' Each literal is added between blocks that close the previous cell and open a label
            ' cell plus a value cell. Changing the order shifts values under the wrong labels.
            Dim idLiteral As System.Web.UI.WebControls.Literal = __BuildControllabID()
            parser.AddParsedSubObject(idLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf &
                "                  <td width=""9%"" class=""textright"">" & vbCrLf &
                "                      操作者：" & vbCrLf &
                "                </td>" & vbCrLf &
                "                <td>" & vbCrLf &
                "                    "))
            Dim userLiteral As System.Web.UI.WebControls.Literal = __BuildControllabUser()
            parser.AddParsedSubObject(userLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "            <tr>" & vbCrLf &
                "                <td width=""9%"" class=""textright"">" & vbCrLf &
                "                    日志位置：" & vbCrLf &
                "                </td>" & vbCrLf &
                "                <td>" & vbCrLf &
                "                    "))
            Dim manageLiteral As System.Web.UI.WebControls.Literal = __BuildControllabManage()
            parser.AddParsedSubObject(manageLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf &
                "                <td width=""9%"" class=""textright"">" & vbCrLf &
                "                    操作状态：" & vbCrLf &
                "                </td>" & vbCrLf &
                "                <td >" & vbCrLf &
                "                    "))
            Dim typeLiteral As System.Web.UI.WebControls.Literal = __BuildControllabType()
            parser.AddParsedSubObject(typeLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "            <tr >" & vbCrLf &
                "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                "                    日志时间：" & vbCrLf &
                "                </td>" & vbCrLf &
                "                <td>" & vbCrLf &
                "                    "))
            Dim timeLiteral As System.Web.UI.WebControls.Literal = __BuildControllabTime()
            parser.AddParsedSubObject(timeLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf &
                "                 <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                "                     IP地址：" & vbCrLf &
                "                </td>" & vbCrLf &
                "                <td >" & vbCrLf &
                "                    "))
            Dim ipLiteral As System.Web.UI.WebControls.Literal = __BuildControllabIP()
            parser.AddParsedSubObject(ipLiteral)
            ' Closes the table and opens the button bar. The buttons therefore sit below the
            ' table, not in a cell.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "        </table>" & vbCrLf &
                "        <div class=""submitWrap"">" & vbCrLf &
                "            "))
            Dim deleteButton As Tordevik.Control.Button = __BuildControlbtnDel()
            parser.AddParsedSubObject(deleteButton)
            ' Only whitespace separates the delete and back buttons.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf &
                "    </div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_log_viewuserloginfo_aspx)
            ' Resolves from ~/admin/Log/ to ~/admin/form.master, which is listed as a dependency.
            __ctrl.MasterPageFile = "../form.master"
            Me.InitializeCulture()
            ' The template names must equal the master page's placeholder IDs, or neither template
            ' renders.
            MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Only line breaks lie outside the templates; the master page provides the surrounding
            ' layout.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Set before the tree is built, so the content template can read its literal from the
            ' resource.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed constant specific to this page type here.
            Return -159132615
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' The inherited page handles the request, including the delete and back events.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
