' Creates a book and, through bookedit, changes one. On the first request only, Page_Load fills
' the category list, the property boxes and, for an existing book, every field. btnSave checks the
' book's file against settings row 1, stores the uploads under UploadFolder and sends all fields
' to Books.Save in one dictionary. FilePath sits in ViewState, so the stored path survives
' postbacks until a new upload or ButtonDeleteFile replaces it.
Namespace Manage.ebook

    ''' <summary>~/admin/ebook/bookadd.aspx: a new book; <see cref="bookedit"/> edits book bookId with the same form.
    ''' The files uploaded (the book's file, its image and thumbnail) are kept in ~/upload/ebook/.</summary>
    Public Class bookadd
        Inherits Base

        Protected WithEvents CheckBoxAutoReleaseThumbnails As CheckBox
        Protected WithEvents DropDownListCategory As DropDownList
        Protected WithEvents DropDownListCategoryTip, TextBoxBookNameTip As HtmlGenericControl
        Protected WithEvents FileUpload1, FileUploadImage, FileUploadThumbnails As FileUpload
        Protected WithEvents HyperLinkBookList As HyperLink
        Protected WithEvents RadState, RadioButtonListSerialState As RadioButtonList
        Protected WithEvents TextBoxAuthor, TextBoxBookName, TextBoxCatalogue, TextBoxISBN, TextBoxPublisher, TextBoxSummary,
            txtImgUrl, txtTag, txtThumbnails As Tordevik.Control.TextBox
        Protected WithEvents ValidatorContainer1, ValidatorContainer19 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack, btnSave As Tordevik.Control.Button
        Protected WithEvents chkProList As CheckBoxList
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary

        Private Const UploadFolder As String = "~/upload/ebook/"

        ''' <summary>The book edited: query string bookId, 0 for a new one.</summary>
        Protected ReadOnly Property BookId As Integer
            Get
                Return GetInt("bookId", 0)
            End Get
        End Property

        ''' <summary>The book's file as saved (kept between postbacks).</summary>
        Protected Property FilePath As String
            Get
                ' ViewState holds Nothing until a value is set, so a new book reads as the empty
                ' string.
                Return CStr(If(ViewState("FilePath"), ""))
            End Get
            Set(ByVal value As String)
                ViewState("FilePath") = value
            End Set
        End Property

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            HyperLinkBookList.NavigateUrl = "booklist.aspx"
            ' Controls keep their posted values on postback, so they are filled only once; filling
            ' them again would overwrite the user's changes.
            If IsPostBack Then Return
            DropDownListCategory.Items.Add(New ListItem("请选择类别", "0"))
            AddCategories(Tordevik.DAL.EbookBll.Categories.GetList(), 0, "")
            chkProList.DataSource = Tordevik.DAL.EbookBll.Properties.GetList()
            chkProList.DataBind()
            If BookId = 0 Then Return
            Dim book As DataRow = Tordevik.DAL.EbookBll.Books.GetItem(BookId)
            If book Is Nothing Then
                ShowMessage("修改电子书", "该电子书不存在。", "booklist.aspx")
                Return
            End If
            ' A category since disabled is not listed: the form then asks for another.
            Dim category As ListItem = DropDownListCategory.Items.FindByValue(book("CategoryId").ToString())
            If category IsNot Nothing Then category.Selected = True
            TextBoxBookName.Text = book("BookName").ToString()
            TextBoxPublisher.Text = book("Publisher").ToString()
            TextBoxAuthor.Text = book("Author").ToString()
            TextBoxISBN.Text = book("ISBN").ToString()
            txtImgUrl.Text = book("ImgUrl").ToString()
            txtThumbnails.Text = book("Thumbnails").ToString()
            txtTag.Text = book("Tag").ToString()
            TextBoxSummary.Text = book("Summary").ToString()
            TextBoxCatalogue.Text = book("Catalogue").ToString()
            FilePath = book("FilePath").ToString()
            RadioButtonListSerialState.SelectedValue = book("SerialState").ToString()
            RadState.SelectedValue = book("State").ToString()
            ' Properties is a comma list of property values: for "2,5", exactly the boxes with
            ' values "2" and "5" are checked, and all others are cleared.
            Dim properties As String() = book("Properties").ToString().Split(","c)
            For Each item As ListItem In chkProList.Items
                item.Selected = properties.Contains(item.Value)
            Next
        End Sub

        ''' <summary>Lists the enabled children of category <paramref name="parentId"/> (each followed by its own), indented.</summary>
        Private Sub AddCategories(ByVal categories As DataTable, ByVal parentId As Integer, ByVal indent As String)
            For Each row As DataRow In categories.Select("IsEnable = 1 AND ParentId = " & parentId, "ShowOrder, CategoryId")
                DropDownListCategory.Items.Add(New ListItem(indent & row("CategoryName").ToString(), row("CategoryId").ToString()))
                AddCategories(categories, CInt(row("CategoryId")), indent & "　")
            Next
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Nothing is written until the validators and ArePictures pass.
            If Not Page.IsValid OrElse Not ArePictures("电子书", "booklist.aspx", FileUploadImage, FileUploadThumbnails) Then Return
            Dim settings As DataRow = Tordevik.DAL.EbookBll.Settings.GetItem(1)
            If FileUpload1.HasFile Then
                ' The extension is compared in lower case without its dot: "Book.PDF" gives "pdf",
                ' which passes when AllowFiles is "txt|pdf", since that list is lowercased too.
                Dim extension As String = IO.Path.GetExtension(FileUpload1.FileName).TrimStart("."c).ToLowerInvariant()
                ' MaxFileSize is in KB and ContentLength is in bytes, so a limit of 2048 allows up
                ' to 2,097,152 bytes.
                If Not settings("AllowFiles").ToString().ToLowerInvariant().Split("|"c).Contains(extension) OrElse FileUpload1.PostedFile.ContentLength > CInt(settings("MaxFileSize")) * 1024 Then
                    ShowMessage("电子书", "附件只能是 " & settings("AllowFiles").ToString() & " 文件，且不能大于 " & settings("MaxFileSize").ToString() & "KB。", "booklist.aspx")
                    ' Returning here, before any upload is saved, also leaves the image and
                    ' thumbnail uploads unstored.
                    Return
                End If
                FilePath = SaveUpload(FileUpload1, UploadFolder)
            End If
            If FileUploadImage.HasFile Then txtImgUrl.Text = SaveUpload(FileUploadImage, UploadFolder)
            ' An uploaded thumbnail wins. Only when there is none, the box is ticked and an image
            ' came in this post is a thumbnail made from that image at the configured size.
            ' Otherwise txtThumbnails keeps its text.
            If FileUploadThumbnails.HasFile Then
                txtThumbnails.Text = SaveUpload(FileUploadThumbnails, UploadFolder)
            ElseIf CheckBoxAutoReleaseThumbnails.Checked AndAlso FileUploadImage.HasFile Then
                txtThumbnails.Text = SaveThumbnail(FileUploadImage, UploadFolder, CInt(settings("ThumbnailWidth")), CInt(settings("ThumbnailHeight")))
            End If
            ' Val turns an empty selection into 0. The selected properties are joined with commas
            ' in list order, the form that Page_Load splits.
            Dim values As New Dictionary(Of String, Object) From {
                {"CategoryId", CInt(DropDownListCategory.SelectedValue)}, {"BookName", TextBoxBookName.Text}, {"Publisher", TextBoxPublisher.Text},
                {"Author", TextBoxAuthor.Text}, {"ISBN", TextBoxISBN.Text}, {"ImgUrl", txtImgUrl.Text}, {"Thumbnails", txtThumbnails.Text},
                {"Tag", txtTag.Text}, {"Summary", TextBoxSummary.Text}, {"Catalogue", TextBoxCatalogue.Text}, {"FilePath", FilePath},
                {"SerialState", CInt(Val(RadioButtonListSerialState.SelectedValue))}, {"State", CInt(Val(RadState.SelectedValue))},
                {"Properties", String.Join(",", chkProList.Items.Cast(Of ListItem)().Where(Function(i) i.Selected).Select(Function(i) i.Value))}}
            ' CreateDate goes only with a new book, so editing keeps the date the book was
            ' created.
            If BookId = 0 Then values("CreateDate") = DateTime.Now
            ' BookId is 0 for a new book and the query string id for an edited one.
            Tordevik.DAL.EbookBll.Books.Save(BookId, values)
            Response.Redirect("booklist.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("booklist.aspx")
        End Sub

    End Class

    ''' <summary>~/admin/ebook/bookedit.aspx?bookId=N: the form of <see cref="bookadd"/> on book N, with a link to its file and a
    ''' button that deletes the file.</summary>
    Public Class bookedit
        Inherits bookadd

        Protected WithEvents ButtonDeleteFile As Button
        Protected WithEvents HyperLinkFilePath As HyperLink

        Private Sub Page_PreRender(ByVal sender As Object, ByVal e As EventArgs) Handles Me.PreRender
            ' PreRender runs after the click handlers, so once ButtonDeleteFile_Click clears
            ' FilePath, the same response shows no link and hides the button.
            HyperLinkFilePath.NavigateUrl = FilePath
            HyperLinkFilePath.Text = Server.HtmlEncode(FilePath)
            ButtonDeleteFile.Visible = FilePath <> ""
        End Sub

        Protected Sub ButtonDeleteFile_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim file As String = Server.MapPath(FilePath)
            ' The file is deleted before the row is saved with an empty FilePath. A file that is
            ' already gone is skipped by the Exists check.
            If IO.File.Exists(file) Then IO.File.Delete(file)
            FilePath = ""
            Tordevik.DAL.EbookBll.Books.Save(BookId, New Dictionary(Of String, Object) From {{"FilePath", ""}})
        End Sub

    End Class

End Namespace
