' Three pages work on special topics: one adds a topic that holds content, one adds a link topic,
' and one edits either kind. Each fills its form through ShowSpecial on the first view and saves
' through SaveSpecial, which reads the shared fields itself, so these handlers set only what their
' base classes do not read. The add pages pass a newly created Special. The edit page reloads the
' stored topic by the id it keeps in a hidden field.
Namespace Manage.Special

    ''' <summary>
    ''' Adds a topic that holds content; only the code and the access kind come from controls
    ''' declared here, and the rest is read by contentspecialform.
    ''' </summary>
    Public Class special_add
        Inherits contentspecialform

        Protected WithEvents btnReturn As Tordevik.Control.Button
        Protected WithEvents dropPurviewType As RadioButtonList
        Protected WithEvents hiddenNaivPosition As HiddenField
        Protected WithEvents parentName As Label
        Protected WithEvents radioIsEnableTip As HtmlGenericControl
        Protected WithEvents txtSpecialCode As Tordevik.Control.TextBox
        Protected WithEvents txtSpecialCodeTip As HtmlGenericControl

        Private Sub Add_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then ShowSpecial(New Tordevik.Entity.Special())
            ' Runs on every request, so after each postback the view rows follow the current
            ' radioIsDynamic choice; the argument is False because this page only adds content
            ' topics.
            ShowViewRows(False)
        End Sub

        Protected Sub btnSave_Click1(ByVal sender As Object, ByVal e As EventArgs)
            ' SaveSpecial returns without storing when the page is invalid; Val gives 0 for an
            ' empty or non-numeric selection.
            SaveSpecial(New Tordevik.Entity.Special With {.SpecialCode = txtSpecialCode.Text.Trim(), .PurviewType = CInt(Val(dropPurviewType.SelectedValue))})
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("speciallist.aspx")
        End Sub

    End Class

    ''' <summary>
    ''' Adds a link topic; because it derives from specialform, it has no view, template or access
    ''' controls, and it sets IsLink and the URL itself before SaveSpecial reads the shared fields.
    ''' </summary>
    Public Class speciallink_add
        Inherits specialform

        Protected WithEvents Button1 As Tordevik.Control.Button
        Protected WithEvents ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents parentName As Label
        Protected WithEvents txtSpecialCode As Tordevik.Control.TextBox
        Protected WithEvents txtSpecialCodeTip As HtmlGenericControl
        Protected WithEvents txtUrlAddress As TextBox
        Protected WithEvents txtUrlAddressTip As HtmlGenericControl

        Private Sub AddLink_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then ShowSpecial(New Tordevik.Entity.Special())
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            SaveSpecial(New Tordevik.Entity.Special With {.IsLink = True, .SpecialCode = txtSpecialCode.Text.Trim(), .UrlAddress = txtUrlAddress.Text.Trim()})
        End Sub

        Protected Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("speciallist.aspx")
        End Sub

    End Class

    ''' <summary>Edits a special topic of either kind (dplSpecialType: 0 holds content, 1 is a link).</summary>
    Public Class updatespecial
        Inherits contentspecialform

        Protected WithEvents Button1 As Tordevik.Control.Button
        Protected WithEvents dplSpecialType As RadioButtonList
        Protected WithEvents dropRule As RadioButtonList
        Protected WithEvents hiddenSpecialId As HiddenField
        Protected WithEvents setComment As HtmlAnchor
        Protected WithEvents setModule As HtmlAnchor
        Protected WithEvents setRule As HtmlAnchor
        Protected WithEvents setUserGroup As HtmlTableRow
        Protected WithEvents showSpecialName As HtmlGenericControl
        Protected WithEvents txtSpecialCode As Label
        Protected WithEvents txtUrlAddress As Tordevik.Control.TextBox
        Protected WithEvents txtUrlAddressTip As HtmlGenericControl
        Protected WithEvents urlAddressTd As HtmlTableRow

        ''' <summary>
        ''' On the first view the stored topic fills the form; on every request the type choice
        ''' decides which rows and checks are active.
        ''' </summary>
        Private Sub Update_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                ' A missing or non-numeric specialId becomes 0 through Val and is looked up like
                ' any other id; a Nothing result ends with a message leading back to the list.
                Dim special As Tordevik.Entity.Special = New Tordevik.DAL.SpecialBll().GetSpecial(CInt(Val(Request.QueryString("specialId"))))
                If special Is Nothing Then
                    ShowMessage("专题管理", "专题不存在。", "speciallist.aspx")
                    Return
                End If
                ShowSpecial(special)
                ' Kept for the save handler, which reads the id from here rather than from the
                ' query string.
                hiddenSpecialId.Value = special.SpecialId.ToString()
                showSpecialName.InnerText = special.SpecialName
                txtSpecialCode.Text = special.SpecialCode
                txtUrlAddress.Text = special.UrlAddress
                dplSpecialType.SelectedValue = If(special.IsLink, "1", "0")
                dropRule.SelectedValue = special.PurviewType.ToString()
            End If
            ' This runs after the first-view block, so a postback uses the type just posted. For
            ' example, choosing "1" shows the URL row, enables its check and hides all three view
            ' rows through ShowViewRows(True).
            Dim isLink As Boolean = dplSpecialType.SelectedValue = "1"
            ShowViewRows(isLink)
            ValidatorContainer10.Enabled = isLink
            urlAddressTd.Style("display") = If(isLink, "", "none")
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The stored topic is loaded again so that fields this page does not edit keep their
            ' values; SpecialCode is only shown in a Label and is not written here, so it stays as
            ' stored.
            Dim special As Tordevik.Entity.Special = New Tordevik.DAL.SpecialBll().GetSpecial(CInt(Val(hiddenSpecialId.Value)))
            special.IsLink = dplSpecialType.SelectedValue = "1"
            special.UrlAddress = txtUrlAddress.Text.Trim()
            ' On this page dropRule supplies PurviewType, where the add page uses dropPurviewType.
            special.PurviewType = CInt(Val(dropRule.SelectedValue))
            SaveSpecial(special)
        End Sub

        Protected Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("speciallist.aspx")
        End Sub

    End Class

End Namespace
