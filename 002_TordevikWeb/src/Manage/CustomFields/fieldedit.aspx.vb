' Loads one custom field by fieldId and fills the custom-field form so it can be changed; the
' field name is only shown, not edited. The first request reads the row and keeps the class id in
' view state for the return links. It spreads the stored options either into the check box's value
' and title boxes or into the repeater rows. It puts the stored default into whichever box
' fieldadd.DefaultBox names for the control. On OK the form is read back by fieldadd.FormValues,
' the reader the add page also uses, and saved with UpdateField before returning to the class's
' field list.
Namespace Manage.CustomFields

    ''' <summary>~/admin/CustomFields/fieldedit.aspx?fieldId=N: custom field N's label, tip, order, type, control and options
    ''' (its name stays); the form is that of <see cref="fieldadd"/>.</summary>
    Public Class fieldedit
        Inherits Base

        Protected WithEvents ValidatorContainer2, ValidatorContainer3, ValidatorContainer5, ValidatorContainer6, ValidatorContainer7, ValidatorContainer8,
            ValidatorContainer9 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack, btnOk As Tordevik.Control.Button
        Protected WithEvents btnSet As Button
        Protected WithEvents checkBox As CheckBox
        Protected WithEvents dplControl, dplDataType, dplDirectory As DropDownList
        Protected WithEvents dplControlTip, txtHeightTip, txtNameTip, txtNumTip, txtOrderTip, txtSizeTip, txtWidthTip As HtmlGenericControl
        Protected WithEvents lblClassName As Literal
        Protected WithEvents rdRequired As RadioButtonList
        Protected WithEvents rowsList As Repeater
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtFieldName As Label
        Protected WithEvents txtChkTitle, txtChkValue, txtDateDefaultValue, txtDefaultValue, txtHeight, txtMultiLine, txtName, txtNum,
            txtOrder, txtPwd, txtSize, txtTimeDefautValue, txtTool, txtUrl, txtWidth As TextBox

        Private ReadOnly Property FieldId As Integer
            Get
                Return GetInt("fieldId", 0)
            End Get
        End Property

        ''' <summary>The field's class, kept from the first request.</summary>
        Private Property ClassId As Integer
            Get
                ' CInt of an absent entry yields 0, so a postback after a failed first load
                ' returns to fieldlist.aspx?classId=0.
                Return CInt(ViewState("ClassId"))
            End Get
            Set(ByVal value As Integer)
                ViewState("ClassId") = value
            End Set
        End Property

        Private Sub fieldedit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim bll As New Tordevik.DAL.CustomFieldBll()
            Dim field As DataRow = bll.GetField(FieldId)
            If field Is Nothing Then
                ShowMessage("修改自定义字段", "该字段不存在。", "fieldclasslist.aspx")
                Return
            End If
            ClassId = CInt(field("FieldClassId"))
            lblClassName.Text = Server.HtmlEncode(bll.GetClassName(ClassId))
            ' Encoded because txtFieldName is a Label here, whose Text is written out as HTML.
            txtFieldName.Text = Server.HtmlEncode(field("FieldName").ToString())
            txtName.Text = field("Name").ToString()
            txtTool.Text = field("ToolTip").ToString()
            ' True IsRequired selects "0"; FormValues reads rdRequired = "0" as required, so
            ' loading and saving agree.
            rdRequired.SelectedValue = If(CBool(field("IsRequired")), "0", "1")
            txtOrder.Text = field("Sequence").ToString()
            dplDataType.SelectedValue = field("FieldType").ToString()
            dplControl.SelectedValue = field("ControlType").ToString()
            txtSize.Text = field("Size").ToString()
            txtWidth.Text = field("Width").ToString()
            txtHeight.Text = field("Height").ToString()
            dplDirectory.SelectedValue = field("Direction").ToString()
            ' The stored text is what fieldadd.Options writes, one "value|title" line per option.
            Dim options As List(Of KeyValuePair(Of String, String)) = Survey.surveyitemadd.OptionRows(field("Options").ToString())
            If dplControl.SelectedValue = "CheckBox" Then
                ' Only the first option is used for a check box; an empty options text leaves both
                ' boxes blank.
                If options.Count > 0 Then
                    txtChkValue.Text = options(0).Key
                    txtChkTitle.Text = options(0).Value
                End If
                ' fieldadd.DefaultValue saves "" when the check box is unchecked, so a non-empty
                ' stored default means it was checked.
                checkBox.Checked = field("DefaultValue").ToString() <> ""
            Else
                Survey.surveyitemadd.ShowRows(rowsList, options)
                ' Kept equal to the rows shown so that btnSet starts from the current count.
                txtNum.Text = options.Count.ToString()
                ' Finds the box by ID in the form's naming container, e.g. DateSelectBox maps to
                ' txtDateDefaultValue, the same box FormValues reads on save.
                Dim box As TextBox = CType(txtName.NamingContainer.FindControl(fieldadd.DefaultBox(dplControl.SelectedValue)), TextBox)
                box.Text = field("DefaultValue").ToString()
                ' Also set as the value attribute, since a TextBox in password mode does not
                ' render its Text.
                If box Is txtPwd Then txtPwd.Attributes("value") = box.Text
            End If
        End Sub

        Protected Sub btnSet_Click(ByVal sender As Object, ByVal e As EventArgs)
            Survey.surveyitemadd.SetRowCount(rowsList, CInt(Val(txtNum.Text)))
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' FormValues omits the class and the field name, so UpdateField receives neither and
            ' the field keeps both.
            Call New Tordevik.DAL.CustomFieldBll().UpdateField(FieldId, fieldadd.FormValues(txtName.NamingContainer))
            ' Uses the class id kept in view state on the first request, because fieldId alone
            ' gives no class.
            Response.Redirect("fieldlist.aspx?classId=" & ClassId)
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("fieldlist.aspx?classId=" & ClassId)
        End Sub

    End Class

End Namespace
