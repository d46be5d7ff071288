' Two abstract page bases for editing special topics. specialform moves the fields that every
' topic has between a Special and the controls in ShowSpecial and ReadSpecial. SaveSpecial ties
' these together: it checks the page, reads the form into the given Special and stores it through
' SpecialBll. contentspecialform overrides both methods, calling the base first and then handling
' the view, template, meta, content and user-group fields, and adds ShowViewRows to hide what the
' current choices do not use. Pages build or load the Special and set their own fields before
' calling SaveSpecial.
Namespace Manage.Special

    ''' <summary>What the add and edit pages of a special topic share: its name, code, order, navigation and comments, their move to and from the topic, and its saving.</summary>
    Public MustInherit Class specialform
        Inherits Base

        Protected WithEvents DropDownListVoteGroup As DropDownList
        Protected WithEvents RadioButtonListAllowComment As RadioButtonList
        Protected WithEvents RadioButtonListCommentRequireAudit As RadioButtonList
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer10 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnSave As Tordevik.Control.Button
        Protected WithEvents radioIsEnable As RadioButtonList
        Protected WithEvents sumMenu As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtIntroduction As TextBox
        Protected WithEvents txtNaviPicture As TextBox
        Protected WithEvents txtNaviPosition As TextBox
        Protected WithEvents txtShowOrder As Tordevik.Control.TextBox
        Protected WithEvents txtShowOrderTip As HtmlGenericControl
        Protected WithEvents txtSpecialName As Tordevik.Control.TextBox
        Protected WithEvents txtSpecialNameTip As HtmlGenericControl

        ''' <summary>
        ''' Each value set on a list must exist among its items, or setting SelectedValue throws;
        ''' for example, IsEnable True selects "1", and the Booleans for comments become "True" or
        ''' "False".
        ''' </summary>
        Protected Overridable Sub ShowSpecial(ByVal special As Tordevik.Entity.Special)
            txtSpecialName.Text = special.SpecialName
            txtShowOrder.Text = special.ShowOrder.ToString()
            radioIsEnable.SelectedValue = If(special.IsEnable, "1", "0")
            txtIntroduction.Text = special.Introduction
            txtNaviPicture.Text = special.NaviPicture
            txtNaviPosition.Text = special.NaviPosition
            RadioButtonListAllowComment.SelectedValue = special.AllowComment.ToString()
            RadioButtonListCommentRequireAudit.SelectedValue = special.CommentRequireAudit.ToString()
            ShowVoteGroups(DropDownListVoteGroup, special.VoteGroupId)
        End Sub

        Protected Overridable Sub ReadSpecial(ByVal special As Tordevik.Entity.Special)
            special.SpecialName = txtSpecialName.Text.Trim()
            ' Val reads leading digits and stops, so "12abc" gives 12 and "3.6" rounds to 4
            ' through CInt.
            special.ShowOrder = CInt(Val(txtShowOrder.Text))
            ' Only "0" disables the topic; any other selection enables it.
            special.IsEnable = radioIsEnable.SelectedValue <> "0"
            special.Introduction = txtIntroduction.Text.Trim()
            special.NaviPicture = txtNaviPicture.Text.Trim()
            special.NaviPosition = txtNaviPosition.Text.Trim()
            ' AllowComment is true unless "False" is selected, while CommentRequireAudit is true
            ' only for "True", so with no item selected comments are allowed without audit.
            special.AllowComment = RadioButtonListAllowComment.SelectedValue <> "False"
            special.CommentRequireAudit = RadioButtonListCommentRequireAudit.SelectedValue = "True"
            special.VoteGroupId = CInt(Val(DropDownListVoteGroup.SelectedValue))
        End Sub

        ''' <summary>Stores the special topic with the form's values and tells so.</summary>
        Protected Sub SaveSpecial(ByVal special As Tordevik.Entity.Special)
            ' An invalid page returns with no message, leaving the posted form and its validation
            ' summary in place.
            If Not Page.IsValid Then Return
            ' Taken before ReadSpecial and Save so that the message tells an addition from an
            ' update, even if Save changes the id.
            Dim isNew As Boolean = special.SpecialId = 0
            ReadSpecial(special)
            Call New Tordevik.DAL.SpecialBll().Save(special)
            ' The message leads back to the topic list in both cases.
            ShowMessage("专题管理", "专题 " & special.SpecialName & If(isNew, " 已添加。", " 已保存。"), "speciallist.aspx")
        End Sub

    End Class

    ''' <summary>What the add and edit pages of a special topic that holds content share: how its page is viewed, its templates and file, its meta text, whether content may be added.</summary>
    Public MustInherit Class contentspecialform
        Inherits specialform

        Protected WithEvents ValidatorContainer4 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainertxtListHtmlTempletPage As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainertxtSpecialHtmlPageName As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents checkAllowContent As CheckBox
        Protected WithEvents dropUserGroup As CheckBoxList
        Protected WithEvents dynamicTempletTD As HtmlTableRow
        Protected WithEvents htmlPageNameTD As HtmlTableRow
        Protected WithEvents listHtmlTempletTD As HtmlTableRow
        Protected WithEvents radioIsDynamic As RadioButtonList
        Protected WithEvents txtListDynamicTempletPage As Tordevik.Control.TextBox
        Protected WithEvents txtListDynamicTempletPageTip As HtmlGenericControl
        Protected WithEvents txtListHtmlTempletPage As Tordevik.Control.TextBox
        Protected WithEvents txtListHtmlTempletPageTip As HtmlGenericControl
        Protected WithEvents txtMetaDescription As Tordevik.Control.TextBox
        Protected WithEvents txtMetaKeywords As Tordevik.Control.TextBox
        Protected WithEvents txtSpecialHtmlPageName As Tordevik.Control.TextBox
        Protected WithEvents txtSpecialHtmlPageNameTip As HtmlGenericControl

        ''' <summary>Hides the rows (and turns off the checks) of what the topic's kind and way of viewing do not use: a dynamic page needs its template, a static one its file name and template, a link none.</summary>
        Protected Sub ShowViewRows(ByVal isLink As Boolean)
            ' A link disables all three; a content topic with "1" needs only the dynamic template;
            ' any other value needs the static template and the page name.
            Dim isDynamic As Boolean = radioIsDynamic.SelectedValue = "1"
            ValidatorContainer2.Enabled = Not isLink AndAlso isDynamic
            ValidatorContainertxtListHtmlTempletPage.Enabled = Not isLink AndAlso Not isDynamic
            ValidatorContainertxtSpecialHtmlPageName.Enabled = Not isLink AndAlso Not isDynamic
            ' Each row's display follows its validator, so a hidden row is never checked and a
            ' shown row always is.
            dynamicTempletTD.Style("display") = If(ValidatorContainer2.Enabled, "", "none")
            listHtmlTempletTD.Style("display") = If(ValidatorContainertxtListHtmlTempletPage.Enabled, "", "none")
            htmlPageNameTD.Style("display") = If(ValidatorContainertxtSpecialHtmlPageName.Enabled, "", "none")
        End Sub

        ''' <summary>
        ''' radioIsDynamic is set here, before the pages' Load handlers call ShowViewRows, so on the
        ''' first view the rows match the stored topic.
        ''' </summary>
        Protected Overrides Sub ShowSpecial(ByVal special As Tordevik.Entity.Special)
            MyBase.ShowSpecial(special)
            radioIsDynamic.SelectedValue = If(special.IsDynamicView, "1", "0")
            txtListDynamicTempletPage.Text = special.ListDynamicTempletPage
            txtListHtmlTempletPage.Text = special.ListHtmlTempletPage
            txtSpecialHtmlPageName.Text = special.SpecialHtmlPageName
            txtMetaKeywords.Text = special.MetaKeywords
            txtMetaDescription.Text = special.MetaDescription
            checkAllowContent.Checked = special.AllowContent
            ShowRoles(dropUserGroup, special.UserGroups)
        End Sub

        ''' <summary>
        ''' Every content field is read even for a link topic; inputs in hidden rows are still
        ''' posted, so their values are saved as they stand.
        ''' </summary>
        Protected Overrides Sub ReadSpecial(ByVal special As Tordevik.Entity.Special)
            MyBase.ReadSpecial(special)
            special.IsDynamicView = radioIsDynamic.SelectedValue = "1"
            special.ListDynamicTempletPage = txtListDynamicTempletPage.Text.Trim()
            special.ListHtmlTempletPage = txtListHtmlTempletPage.Text.Trim()
            special.SpecialHtmlPageName = txtSpecialHtmlPageName.Text.Trim()
            special.MetaKeywords = txtMetaKeywords.Text.Trim()
            special.MetaDescription = txtMetaDescription.Text.Trim()
            special.AllowContent = checkAllowContent.Checked
            special.UserGroups = ReadRoles(dropUserGroup)
        End Sub

    End Class

End Namespace
