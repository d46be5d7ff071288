' Stands in for Wuqi.Webdiyer.AspNetPager (the outside "AspNetPager" paging control), which no
' package registry serves: only the members the site's pages use, written from those pages.

Namespace Wuqi.Webdiyer

    ''' <summary>
    ''' Keeps CurrentPageIndex, RecordCount and PageSize in ViewState (defaults 1, 0 and 10), and
    ''' ChangePage stores the index before it raises PageChanging. ChangePage only raises the index
    ''' to at least 1, so a number past PageCount is stored as given, and Render then marks the last
    ''' page as current. Render lists up to ten numbers starting at max(1, min(current-4,
    ''' PageCount-9)): with 20 pages, current 10 shows 6 to 15, and current 19 shows 11 to 20.
    ''' </summary>
    Public Delegate Sub PageChangingEventHandler(src As Object, e As PageChangingEventArgs)

    Public Class PageChangingEventArgs
        Inherits EventArgs

        Public Sub New(newPageIndex As Integer)
            Me.NewPageIndex = newPageIndex
        End Sub

        Public ReadOnly Property NewPageIndex As Integer
    End Class

    ''' <summary>
    ''' Page links for a list of RecordCount records, PageSize a page, CurrentPageIndex (from 1) being
    ''' shown. A link either posts back or, with UrlPaging, opens the page's own address with
    ''' "page=N" in the query string. Either way the pager sets CurrentPageIndex and raises
    ''' PageChanging, whose handler binds that page. Nothing is rendered while there is one page.
    ''' </summary>
    Public Class AspNetPager
        Inherits WebControls.WebControl
        Implements IPostBackEventHandler

        Public Event PageChanging As PageChangingEventHandler

        Public Property UrlPaging As Boolean

        Public Property CurrentPageIndex As Integer
            Get
                Return If(ViewState("CurrentPageIndex"), 1)
            End Get
            Set(value As Integer)
                ViewState("CurrentPageIndex") = value
            End Set
        End Property

        Public Property RecordCount As Integer
            Get
                Return If(ViewState("RecordCount"), 0)
            End Get
            Set(value As Integer)
                ViewState("RecordCount") = value
            End Set
        End Property

        Public Property PageSize As Integer
            Get
                Return If(ViewState("PageSize"), 10)
            End Get
            Set(value As Integer)
                ViewState("PageSize") = value
            End Set
        End Property

        Public ReadOnly Property PageCount As Integer
            Get
                Return Math.Max(1, (RecordCount + PageSize - 1) \ PageSize)
            End Get
        End Property

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            Dim index As Integer
            If UrlPaging AndAlso Not Page.IsPostBack AndAlso Integer.TryParse(Page.Request.QueryString("page"), index) Then
                ChangePage(index)
            End If
        End Sub

        Public Sub RaisePostBackEvent(eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            ChangePage(Integer.Parse(eventArgument))
        End Sub

        Private Sub ChangePage(index As Integer)
            CurrentPageIndex = Math.Max(1, index)
            RaiseEvent PageChanging(Me, New PageChangingEventArgs(CurrentPageIndex))
        End Sub

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            If PageCount <= 1 Then Return
            Dim current As Integer = Math.Min(CurrentPageIndex, PageCount)
            Dim first As Integer = Math.Max(1, Math.Min(current - 4, PageCount - 9))
            writer.AddAttribute(HtmlTextWriterAttribute.Id, ClientID)
            If CssClass <> "" Then writer.AddAttribute(HtmlTextWriterAttribute.Class, CssClass)
            writer.RenderBeginTag(HtmlTextWriterTag.Div)
            If current > 1 Then
                RenderLink(writer, 1, "&lt;&lt;")
                RenderLink(writer, current - 1, "&lt;")
            End If
            For index As Integer = first To Math.Min(PageCount, first + 9)
                If index = current Then
                    writer.AddAttribute(HtmlTextWriterAttribute.Class, "current")
                    writer.RenderBeginTag(HtmlTextWriterTag.Span)
                    writer.Write(index)
                    writer.RenderEndTag()
                    writer.Write(" ")
                Else
                    RenderLink(writer, index, index.ToString())
                End If
            Next
            If current < PageCount Then
                RenderLink(writer, current + 1, "&gt;")
                RenderLink(writer, PageCount, "&gt;&gt;")
            End If
            writer.RenderEndTag()
        End Sub

        Private Sub RenderLink(writer As HtmlTextWriter, index As Integer, text As String)
            writer.AddAttribute(HtmlTextWriterAttribute.Href, LinkTo(index))
            writer.RenderBeginTag(HtmlTextWriterTag.A)
            writer.Write(text)
            writer.RenderEndTag()
            writer.Write(" ")
        End Sub

        Private Function LinkTo(index As Integer) As String
            If Not UrlPaging Then Return Page.ClientScript.GetPostBackClientHyperlink(Me, index.ToString())
            Dim query As Specialized.NameValueCollection = HttpUtility.ParseQueryString(Page.Request.Url.Query)
            query("page") = index.ToString()
            Return "?" & query.ToString()
        End Function

    End Class

End Namespace
