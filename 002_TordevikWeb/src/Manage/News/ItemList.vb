Namespace Manage.News

    ''' <summary>Base of the lists of authors, sources, tags, properties and comment vote groups and items: shows
    ''' the rows, links each to its edit page and deletes one row or the checked ones.</summary>
    Public MustInherit Class ItemList
        Inherits Base

        Protected MustOverride ReadOnly Property Items As Tordevik.DAL.NewsItemBll
        Protected MustOverride ReadOnly Property Grid As GridView
        ''' <summary>The edit page's address, to which a row's id is appended.</summary>
        Protected MustOverride ReadOnly Property EditUrl As String

        Protected Overridable Sub BindItems()
            Grid.DataSource = Items.GetList()
            Grid.DataBind()
        End Sub

        Private Sub ItemList_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then BindItems()
        End Sub

        Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
            For Each key As Object In CheckedKeys(Grid)
                Items.Delete(CInt(key))
            Next
            BindItems()
        End Sub

        Protected Sub OnRowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            If e.CommandName = "DelItem" Then
                Items.Delete(CInt(e.CommandArgument))
                BindItems()
            End If
        End Sub

        ''' <summary>Links a row to its edit page and gives its delete button, if any (a grid's own Delete command
        ''' carries the row's index instead), the row's id, which it returns.</summary>
        Protected Function OnRowDataBound(ByVal e As GridViewRowEventArgs, ByVal editLink As String, ByVal deleteButton As String) As String
            Dim id As String = DataBinder.Eval(e.Row.DataItem, Grid.DataKeyNames(0)).ToString()
            CType(e.Row.FindControl(editLink), HyperLink).NavigateUrl = EditUrl & id
            If deleteButton IsNot Nothing Then CType(e.Row.FindControl(deleteButton), LinkButton).CommandArgument = id
            Return id
        End Function

    End Class

    ''' <summary>Base of the pages that add (no id in the query string) or edit a row of those lists, then go
    ''' back to the query string's returnUrl or to the list.</summary>
    Public MustInherit Class ItemEdit
        Inherits Base

        Protected MustOverride ReadOnly Property Items As Tordevik.DAL.NewsItemBll
        Protected MustOverride ReadOnly Property ListUrl As String
        ''' <summary>The query string's name of the row's id.</summary>
        Protected MustOverride ReadOnly Property IdName As String
        Protected MustOverride Sub ShowItem(ByVal item As DataRow)
        ''' <summary>The row's values (by column) as the controls hold them.</summary>
        Protected MustOverride Function ReadItem() As Dictionary(Of String, Object)

        ''' <summary>Whether the page's own rule beyond its validators lets the values be saved.</summary>
        Protected Overridable Function Accepts() As Boolean
            Return True
        End Function

        Protected ReadOnly Property ItemId As Integer
            Get
                Return Val(Request.QueryString(IdName))
            End Get
        End Property

        Private Sub ItemEdit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack OrElse ItemId = 0 Then Return
            Dim item As DataRow = Items.GetItem(ItemId)
            If item Is Nothing Then ShowMessage("修改", "所选的项不存在。", ListUrl)
            ShowItem(item)
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid OrElse Not Accepts() Then Return
            Items.Save(ItemId, ReadItem())
            btnBack_Click(sender, e)
        End Sub

        ''' <summary>Goes back to returnUrl when it is a relative address, else to the list.</summary>
        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim url As String = Request.QueryString("returnUrl")
            If url = "" OrElse url.Contains(":") OrElse url.Replace("\", "/").StartsWith("//") Then url = ListUrl
            Response.Redirect(url)
        End Sub

        ''' <summary>Refuses the input of <paramref name="container"/> with <paramref name="message"/>, shown as its validators' are.</summary>
        Protected Function Refuse(ByVal container As BaseValidator, ByVal message As String) As Boolean
            container.IsValid = False
            container.ErrorMessage = message
            Return False
        End Function

    End Class

End Namespace
