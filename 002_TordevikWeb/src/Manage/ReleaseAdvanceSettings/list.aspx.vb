' Fills a repeater with the node list when the page is first requested, then sets each row's label
' text through the same node business object as the row is bound. The load handler's first-request
' check keeps postbacks from re-querying and re-binding the list.
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl
Imports System.Web.UI.HtmlControls

Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports AspNetPager

Imports Tordevik.Entity
Imports Tordevik.DAL
Imports Tordevik.Common.Utility
Imports Tordevik.Web.Manage.Common.ValidationHelper
Imports Tordevik.Common.Enum
Imports Tordevik.Common.Configuration
Imports Tordevik.Web.Manage.Templates
Imports Tordevik.Common

Namespace Manage.ReleaseAdvanceSettings
Partial Class list
    Inherits Tordevik.Web.Manage.Base

    ''' <summary>
    ''' Shared by InitData and the item handler, so listing and per-row label text come from one
    ''' instance.
    ''' </summary>
    Dim _nodeBll As New NodeBll()

    Sub InitData()
        Me.columnrepeater.DataSource = _nodeBll.List()
        Me.columnrepeater.DataBind()
    End Sub

    Private Sub list_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            InitData()
        End If
    End Sub

    Protected Sub columnrepeater_ItemDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.RepeaterItemEventArgs)
        Dim node As Node = e.Item.DataItem
        Dim labelColumnName As Label = e.Item.FindControl("LabelColumnName")
        ' Header, footer and separator items have no data item, so they are skipped and keep their
        ' label unset.
        If node Is Nothing Then
            Exit Sub
        Else
            labelColumnName.Text = _nodeBll.BindUserToNodeName(node)
        End If

    End Sub

End Class
End Namespace
