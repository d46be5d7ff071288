' Lets a manager view and change one column node's release settings: whether its column page and
' special page are generated, plus its related columns and specials. On first load, InitData reads
' the node picked by the columnId query value into the page controls. On submit, the handler looks
' up the same node again, copies the control values back and saves it, then shows a message that
' points to list.aspx.
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl
Imports System.Web.UI.HtmlControls
Imports System.Web.HttpContext

Imports System.Data.SqlClient

Imports Tordevik.Entity
Imports Tordevik.DAL
Imports Tordevik.Common.Utility
Imports Tordevik.Web.Manage.Common.ValidationHelper
Imports Tordevik.Common.Configuration
Imports Tordevik.Web.Manage.Templates
Imports Tordevik.Common

Namespace Manage.ReleaseAdvanceSettings
Partial Class settings
    Inherits Tordevik.Web.Manage.Base


    Dim _nodeBll As New NodeBll()

    Sub InitData()
        ' Val turns a missing or non-numeric columnId into 0 before CInt converts it.
        Dim node As Node = _nodeBll.GetNode(CInt(Val(Request.QueryString("columnId"))))
        If node Is Nothing Then ShowMessage("生成配置", "栏目不存在。", "list.aspx")
        ' The column name is encoded because it comes from stored data and is written raw by a
        ' Literal.
        LiteralColumnName.Text = HttpUtility.HtmlEncode(node.ColumnName)
        CheckBoxReleaseColumnPage.Checked = node.ReleaseColumnPage
        CheckBoxReleaseSpecialPage.Checked = node.ReleaseSpecialPage
        HiddenFieldRelationColumns.Value = node.RelationColumns
        HiddenFieldRelationSpecial.Value = node.RelationSpecials
    End Sub

    Private Sub settings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the first request runs InitData, so on a ButtonSubmit postback the posted form
        ' values are not replaced by the initial ones.
        If Not IsPostBack Then
            InitData()
        End If
    End Sub

    Protected Sub ButtonSubmit_Click(sender As Object, e As EventArgs)
        Dim node As Node = _nodeBll.GetNode(CInt(Val(Request.QueryString("columnId"))))
        node.ReleaseColumnPage = CheckBoxReleaseColumnPage.Checked
        node.ReleaseSpecialPage = CheckBoxReleaseSpecialPage.Checked
        ' The relation lists are posted through hidden fields, so whatever they hold at submit
        ' time is stored unchanged.
        node.RelationColumns = HiddenFieldRelationColumns.Value
        node.RelationSpecials = HiddenFieldRelationSpecial.Value
        _nodeBll.Save(node)
        ShowMessage("生成配置", "栏目 " & node.ColumnName & " 的生成配置已保存。", "list.aspx")
    End Sub

End Class
End Namespace
