' Creates or edits a category and then returns to ReturnUrl. CategoryId comes from the query
' string on every request. ParentId is copied into ViewState when an existing category is loaded,
' so the save keeps that category's parent whatever parnetId says.
Namespace Manage.ebook

    ''' <summary>~/admin/ebook/categoryadd.aspx?parnetId=P&amp;returnUrl=U: a new category under category P (0: at the top);
    ''' with categoryId=N it edits category N. It goes back to U.</summary>
    Public Class categoryadd
        Inherits Base

        Protected WithEvents LiteralParent As Literal
        Protected WithEvents RadioButtonListIsEnable As RadioButtonList
        Protected WithEvents TextBoxCategoryName, txtNaviPosition, txtShowOrder As TextBox
        Protected WithEvents TextBoxCategoryNameTip, txtShowOrderTip As HtmlGenericControl
        Protected WithEvents ValidatorContainer1, ValidatorContainer4 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnReturn, btnSave As Tordevik.Control.Button
        Protected WithEvents sumMenu As Tordevik.Control.Validator.ValidatorSummary

        Private ReadOnly Property CategoryId As Integer
            Get
                Return GetInt("categoryId", 0)
            End Get
        End Property

        ''' <summary>The parent: the edited category's, else query string parnetId.</summary>
        Private Property ParentId As Integer
            Get
                ' ViewState stays empty until Page_Load stores the edited category's parent. For a
                ' new category, the query value, default 0, is used on every request.
                Return CInt(If(ViewState("ParentId"), GetInt("parnetId", 0)))
            End Get
            Set(ByVal value As Integer)
                ViewState("ParentId") = value
            End Set
        End Property

        ''' <summary>Query string returnUrl when it is a relative address, else the list.</summary>
        Private ReadOnly Property ReturnUrl As String
            Get
                Dim url As String = Request.QueryString("returnUrl")
                ' Only relative addresses pass: one with a scheme holds a colon, and one starting
                ' with two slashes or backslashes points at another host. Both of these, and an
                ' absent or empty value, give categorylist.aspx.
                Return If(url = "" OrElse url.Contains(":") OrElse url.Replace("\", "/").StartsWith("//"), "categorylist.aspx", url)
            End Get
        End Property

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            If CategoryId <> 0 Then
                Dim category As DataRow = Tordevik.DAL.EbookBll.Categories.GetItem(CategoryId)
                ' A category that is not found stops the page here, so the parent label is not
                ' filled.
                If category Is Nothing Then
                    ShowMessage("修改分类", "该分类不存在。", ReturnUrl)
                    Return
                End If
                ParentId = CInt(category("ParentId"))
                TextBoxCategoryName.Text = category("CategoryName").ToString()
                txtNaviPosition.Text = category("NaviPosition").ToString()
                txtShowOrder.Text = category("ShowOrder").ToString()
                ' IsEnable is stored as a Boolean while the list uses "1" and "0"; btnSave
                ' converts back by comparing with "1".
                RadioButtonListIsEnable.SelectedValue = If(CBool(category("IsEnable")), "1", "0")
            End If
            Dim parent As DataRow = Tordevik.DAL.EbookBll.Categories.GetItem(ParentId)
            ' When no parent row is found, the label reads 无 instead of a name.
            LiteralParent.Text = If(parent Is Nothing, "无", Server.HtmlEncode(parent("CategoryName").ToString()))
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Tordevik.DAL.EbookBll.Categories.Save(CategoryId, New Dictionary(Of String, Object) From {
                {"ParentId", ParentId}, {"CategoryName", TextBoxCategoryName.Text}, {"NaviPosition", txtNaviPosition.Text},
                {"ShowOrder", CInt(txtShowOrder.Text)}, {"IsEnable", RadioButtonListIsEnable.SelectedValue = "1"}})
            Response.Redirect(ReturnUrl)
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect(ReturnUrl)
        End Sub

    End Class

End Namespace
