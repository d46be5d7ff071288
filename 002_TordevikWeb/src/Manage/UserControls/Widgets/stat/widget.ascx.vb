' Shows five totals (users, columns, specials, news and comments), each read from its own business
' class and written into a literal.
Imports System
Imports System.Linq
Imports System.Web
Imports System.Web.Caching
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Tordevik.DAL
Imports Tordevik.Common
Imports Tordevik.Common.Utility
Imports System.Web.UI.WebControls.WebControl
Imports System.Web.UI.HtmlControls.HtmlControl

Namespace Manage.UserControls.Widgets.stat
Partial Class widget
    Inherits Tordevik.Web.Manage.UserControl.Widget


    Private _nodeBll As New NodeBll()

    Public Overrides Sub InitData()
        Me.LiteralUserCount.Text = New UserBll().Count(0)
        ' Columns and specials are both counted over the channel id list, fetched separately for
        ' each line.
        Me.LiteralColumnCount.Text = _nodeBll.Count(New ChannelBll().GetChannelIds())
        Me.LiteralSpecialCount.Text = New SpecialBll().Count(New ChannelBll().GetChannelIds())
        Me.LiteralNewsCount.Text = New NewsBll().Count(0)
        Me.LiteralCommentCount.Text = New CommentBll().Count(0)
    End Sub

    
End Class
End Namespace
