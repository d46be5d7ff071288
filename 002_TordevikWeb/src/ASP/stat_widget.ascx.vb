' Builds the control tree of the statistics widget user control: a table of five labelled rows,
' each with a Literal in its value cell. FrameworkInitialize calls __BuildControlTree, which adds
' markup LiteralControls and the five Literals in turn. Each builder stores its Literal in the
' inherited field of the same name before returning it, so that field is the named way to reach
' the control. No string resource or shared state is involved; all markup is written inline.
Option Strict On
Option Explicit On


Namespace Global.ASP
''' <summary>
''' Class of ~/admin/UserControls/Widgets/stat/widget.ascx, written from its markup
''' (Manage/UserControls/Widgets/stat/widget.ascx) in the form of the other widgets' classes.
''' </summary>
Public Class admin_usercontrols_widgets_stat_widget_ascx
    Inherits Tordevik.Web.Manage.UserControls.Widgets.stat.widget

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Precompile.exe gets this control's virtual path by looking in the constructor for a
        ' string literal passed straight to this setter. If the path were computed instead,
        ' VirtualPath would return Nothing and no .compiled file would be written for this
        ' control.
        MyBase.AppRelativeVirtualPath = "~/admin/UserControls/Widgets/stat/widget.ascx"
    End Sub

    ''' <summary>
    ''' The five builders share one pattern: create a Literal, assign it to the inherited field,
    ''' then set the ID it has among its siblings. Unlike the page builders, they set no
    ''' TemplateControl and apply no skin.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteralUserCount() As Literal
        Dim ctrl As New Literal()
        LiteralUserCount = ctrl
        ctrl.ID = "LiteralUserCount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteralColumnCount() As Literal
        Dim ctrl As New Literal()
        LiteralColumnCount = ctrl
        ctrl.ID = "LiteralColumnCount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteralSpecialCount() As Literal
        Dim ctrl As New Literal()
        LiteralSpecialCount = ctrl
        ctrl.ID = "LiteralSpecialCount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteralNewsCount() As Literal
        Dim ctrl As New Literal()
        LiteralNewsCount = ctrl
        ctrl.ID = "LiteralNewsCount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteralCommentCount() As Literal
        Dim ctrl As New Literal()
        LiteralCommentCount = ctrl
        ctrl.ID = "LiteralCommentCount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal target As admin_usercontrols_widgets_stat_widget_ascx)
        ' Add order is render order: a markup chunk, then a value Literal, five times over, then
        ' the closing markup. Moving a builder call puts its count under another row's label.
        Dim parser As IParserAccessor = target
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table cellpadding=""0"" cellspacing=""0"" width=""100%"" border=""0"" class=""tab1"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "            会员数" & vbCrLf & "        </td>" & vbCrLf & "        <td>" & vbCrLf & "            &nbsp;&nbsp;&nbsp;&nbsp;"))
        parser.AddParsedSubObject(__BuildControlLiteralUserCount())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "            栏目数" & vbCrLf & "        </td>" & vbCrLf & "        <td>" & vbCrLf & "            &nbsp;&nbsp;&nbsp;&nbsp;"))
        parser.AddParsedSubObject(__BuildControlLiteralColumnCount())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "            专题数" & vbCrLf & "        </td>" & vbCrLf & "        <td>" & vbCrLf & "            &nbsp;&nbsp;&nbsp;&nbsp;"))
        parser.AddParsedSubObject(__BuildControlLiteralSpecialCount())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "            文章数" & vbCrLf & "        </td>" & vbCrLf & "        <td>" & vbCrLf & "            &nbsp;&nbsp;&nbsp;&nbsp;"))
        parser.AddParsedSubObject(__BuildControlLiteralNewsCount())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "            评论数" & vbCrLf & "        </td>" & vbCrLf & "        <td>" & vbCrLf & "            &nbsp;&nbsp;&nbsp;&nbsp;"))
        parser.AddParsedSubObject(__BuildControlLiteralCommentCount())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first. The child controls, and the fields pointing to them,
        ' exist only after __BuildControlTree returns.
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
