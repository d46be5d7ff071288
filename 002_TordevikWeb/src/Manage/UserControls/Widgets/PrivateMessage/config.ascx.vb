' Edits the private-message widget's title, display mode and item count. The first load reads the
' stored settings row for the widget named by WidgetName into the controls. Save writes the values
' back under the same name and shows a note in place, and Return goes back to the desktop.
Namespace Manage.UserControls.Widgets.PrivateMessage

    ''' <summary>~/admin/UserControls/Widgets/PrivateMessage/config.ascx: the private-message widget's settings, on Widget/config.aspx.</summary>
    Public Class config
        Inherits UserControlBase

        Private Const WidgetName As String = "PrivateMessage"

        Protected WithEvents title As TextBox
        Protected WithEvents titleTip As HtmlGenericControl
        Protected WithEvents ValidatorContainer7 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents radOpt As RadioButtonList
        Protected WithEvents txtShowCount As TextBox
        Protected WithEvents txtShowCountTip As HtmlGenericControl
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnSave As Tordevik.Control.Button
        Protected WithEvents btnReturn As Tordevik.Control.Button
        Protected WithEvents showMessage As HtmlGenericControl
        Protected WithEvents sumMenu As Tordevik.Control.Validator.ValidatorSummary

        Private Sub config_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                Dim settings As DataRow = New Tordevik.DAL.WidgetBll().GetWidget(WidgetName)
                title.Text = settings("Title")
                ' DisplayMode must match the value of one of radOpt's items, and btnSave_Click
                ' stores the selected value back as an Integer.
                radOpt.SelectedValue = settings("DisplayMode")
                txtShowCount.Text = settings("ShowCount")
            End If
        End Sub

        Protected Sub btnSave_Click1(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim showCount As Integer
            ' Text that is not a whole number within Integer range also leaves 0.
            Integer.TryParse(txtShowCount.Text, showCount) ' its validator lets an empty count pass: none shown
            Call New Tordevik.DAL.WidgetBll().Update(WidgetName, title.Text, CInt(radOpt.SelectedValue), showCount)
            ' The page stays where it is, so further edits can follow.
            showMessage.InnerText = "保存成功"
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("~/admin/desktop.aspx")
        End Sub

    End Class

End Namespace
