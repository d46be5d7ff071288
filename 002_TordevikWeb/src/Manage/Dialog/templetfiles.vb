Namespace Manage.Dialog

    ''' <summary>Base of the dialogs that add a file to the folder of the query's "path" (app-relative), which lies in the site's template folder.</summary>
    Public MustInherit Class templetfiledialog
        Inherits TempletFile.filespage

        Protected Overrides ReadOnly Property RightPage As String
            Get
                Return "TempletFile/filelist.aspx"
            End Get
        End Property

        ''' <summary>The file <paramref name="name"/> in the folder of the app-relative <paramref name="path"/>; one outside RootPath is refused.</summary>
        Protected Function TemplateFile(ByVal path As String, ByVal name As String) As String
            Return MapFile(IO.Path.Combine(Server.MapPath(path), name).Replace("\", "/"))
        End Function

    End Class

    ''' <summary>Adds an empty template (its name followed by ".tordevik") to the folder of the query's "path" (app-relative).</summary>
    Public Class addtemplefile
        Inherits templetfiledialog

        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnAdd As Tordevik.Control.Button
        Protected WithEvents hiddenPath As HiddenField
        Protected WithEvents sumMenu As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtNewsName As Tordevik.Control.TextBox
        Protected WithEvents txtNewsNameTip As HtmlGenericControl

        Private Sub Add_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then hiddenPath.Value = Request.QueryString("path")
        End Sub

        Protected Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim file As String = TemplateFile(hiddenPath.Value, IO.Path.GetFileName(txtNewsName.Text.Trim() & ".tordevik"))
            If IO.File.Exists(file) Then
                ShowMessage("新增模板", "模板 " & IO.Path.GetFileName(file) & " 已经存在。", "~/admin/TempletFile/filelist.aspx")
                Return
            End If
            IO.File.WriteAllText(file, "")
            ShowMessage("新增模板", "模板 " & IO.Path.GetFileName(file) & " 已添加。", "~/admin/TempletFile/filelist.aspx")
        End Sub

    End Class

    ''' <summary>The name of a new folder in the folder of the query's "path"; the page's script makes it.</summary>
    Public Class createforder
        Inherits Base

        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents cancelButton As Tordevik.Control.Button
        Protected WithEvents hiddenPath As HiddenField
        Protected WithEvents okButton As Tordevik.Control.Button
        Protected WithEvents sumMenu As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtForderName As Tordevik.Control.TextBox
        Protected WithEvents txtForderNameTip As HtmlGenericControl

        Private Sub Create_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then hiddenPath.Value = Request.QueryString("path")
        End Sub

    End Class

    ''' <summary>Uploads a file into the folder of the query's "path" (app-relative), which lies in the folder of the list that opened
    ''' the dialog (the query's "list"): anywhere in the site from the site-file list, else in the template folder.</summary>
    Public Class uploadtemplefile
        Inherits templetfiledialog

        Protected WithEvents FileUpload2 As FileUpload
        Protected WithEvents cancelButton As Tordevik.Control.Button
        Protected WithEvents okButton As Tordevik.Control.Button

        Protected Overrides ReadOnly Property RightPage As String
            Get
                Return If(Request.QueryString("list") = "SiteFile/filelist.aspx", "SiteFile/filelist.aspx", MyBase.RightPage)
            End Get
        End Property

        Protected Overrides ReadOnly Property RootPath As String
            Get
                Return If(RightPage = "SiteFile/filelist.aspx", "~/", MyBase.RootPath)
            End Get
        End Property

        Protected Sub okButton_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not FileUpload2.HasFile Then Return
            Dim name As String = IO.Path.GetFileName(FileUpload2.FileName)
            FileUpload2.SaveAs(TemplateFile(Request.QueryString("path"), name))
            ShowMessage("上传文件", "文件 " & name & " 已上传。", "~/admin/" & RightPage)
        End Sub

    End Class

End Namespace
