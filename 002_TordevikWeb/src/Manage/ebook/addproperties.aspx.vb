' Adds or edits one e-book property, which has a name and a description. PropertyId is 0 when
' propertyId is absent, and 0 means a new property. So the load handler fills the form only for a
' nonzero id that it finds on the first request. Save and back both redirect to ReturnUrl.
Namespace Manage.ebook

    ''' <summary>~/admin/ebook/addproperties.aspx?returnUrl=U: a new property; updateproperties.aspx?propertyId=N edits
    ''' property N with the same form. Both go back to U.</summary>
    Public Class addproperties
        Inherits Base

        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack, btnSave As Tordevik.Control.Button
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtName, txtTips As Tordevik.Control.TextBox
        Protected WithEvents txtNameTip As HtmlGenericControl

        Private ReadOnly Property PropertyId As Integer
            Get
                Return GetInt("propertyId", 0)
            End Get
        End Property

        ''' <summary>Query string returnUrl when it is a relative address, else the list.</summary>
        Private ReadOnly Property ReturnUrl As String
            Get
                Dim url As String = Request.QueryString("returnUrl")
                Return If(url = "" OrElse url.Contains(":") OrElse url.Replace("\", "/").StartsWith("//"), "propertieslist.aspx", url)
            End Get
        End Property

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack OrElse PropertyId = 0 Then Return
            Dim item As DataRow = Tordevik.DAL.EbookBll.Properties.GetItem(PropertyId)
            If item Is Nothing Then
                ShowMessage("修改属性", "该属性不存在。", ReturnUrl)
                Return
            End If
            txtName.Text = item("PropertyName").ToString()
            txtTips.Text = item("Description").ToString()
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Stops when a validator fails, leaving the form on screen with its messages.
            If Not Page.IsValid Then Return
            ' Save gets id 0 for a new property and the current id for an edit.
            Tordevik.DAL.EbookBll.Properties.Save(PropertyId, New Dictionary(Of String, Object) From {{"PropertyName", txtName.Text}, {"Description", txtTips.Text}})
            Response.Redirect(ReturnUrl)
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect(ReturnUrl)
        End Sub

    End Class

End Namespace

Namespace Manage.Menu

    ''' <summary>~/admin/ebook/updateproperties.aspx?propertyId=N (its compiled page names this class): the form of
    ''' <see cref="ebook.addproperties"/> on property N.</summary>
    Public Class updateproperties
        Inherits ebook.addproperties
    End Class

End Namespace
