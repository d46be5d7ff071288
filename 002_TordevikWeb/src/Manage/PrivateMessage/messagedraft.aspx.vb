' Shows the drafts box through MessageBoxPage, which does the listing and deleting; this page only
' names the box, its pager and the page that opens a draft for sending.
Namespace Manage.PrivateMessage

    ''' <summary>~/admin/PrivateMessage/messagedraft.aspx: the drafts, each opened on messagesenddraft.aspx to be sent.</summary>
    Public Class messagedraft
        Inherits MessageBoxPage

        Protected WithEvents DaftPage As Wuqi.Webdiyer.AspNetPager

        Protected Overrides ReadOnly Property Box As Tordevik.DAL.PrivateMessageBll.MessageBox
            Get
                Return Tordevik.DAL.PrivateMessageBll.MessageBox.Drafts
            End Get
        End Property

        Protected Overrides ReadOnly Property Pager As Wuqi.Webdiyer.AspNetPager
            Get
                Return DaftPage
            End Get
        End Property

        Protected Overrides ReadOnly Property OpenPage As String
            Get
                ' A draft opens on the sending page, so clicking a row leads to sending it rather
                ' than reading it.
                Return "messagesenddraft.aspx"
            End Get
        End Property

        ''' <summary>
        ''' Binds the page the pager asks for, taken from the event arguments.
        ''' </summary>
        Protected Sub DaftPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            Bind(e.NewPageIndex)
        End Sub

    End Class

End Namespace
