' Adds or edits one field of a form schema. The edit page has no field-name box, which is how
' FieldName tells the two pages apart. On an edit, the load handler fills the form from the stored
' field and puts the default value into the box that DefaultBox gives for the control type. The
' options are shown as rows through the survey page's helpers, and btnSet resizes those rows.
' Saving checks that the name is not taken on an add, then gathers the form into a dictionary. The
' default value and options are read back through the same CustomFields helpers, and the user is
' sent back to the field list.
Namespace Manage.PersonalizedForm

    ''' <summary>~/admin/PersonalizedForm/itemadd.aspx?schemaId=N: a new field of form schema N; itemedit.aspx?schemaId=N&amp;fieldName=F
    ''' edits field F with the same form (its name kept). The field's control says which box holds its default
    ''' value and its options, as on CustomFields' fieldadd.aspx. checkFieldProperty: "0" editable, "1" required,
    ''' "2" shown in the data list.</summary>
    Public Class itemadd
        Inherits Base

        Protected WithEvents TextBox2, txtChkTitle, txtChkValue, txtDateDefaultValue, txtDefaultValue, txtFieldLabel, txtFieldName, txtFormat, txtHeight,
            txtMultiLine, txtNum, txtPwd, txtSequence, txtSize, txtTimeDefautValue, txtTooltip, txtUrl, txtWidth As TextBox
        Protected WithEvents dplControlTip, showSchemaName, txtFieldLabelTip, txtFieldNameTip, txtFormatTip, txtHeightTip, txtNumTip, txtSequenceTip,
            txtSizeTip, txtTooltipTip, txtWidthTip As HtmlGenericControl
        Protected WithEvents ValidatorContainer1, ValidatorContainer2, ValidatorContainer3, ValidatorContainer4, ValidatorContainer5ss,
            ValidatorContainer7, ValidatorContainer8, ValidatorContainer9 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnReturn, btnSave As Tordevik.Control.Button
        Protected WithEvents btnSet As Button
        Protected WithEvents checkBox As CheckBox
        Protected WithEvents checkFieldProperty As CheckBoxList
        Protected WithEvents dplControl, dplDirectory, dropDataType As DropDownList
        Protected WithEvents hiddenSchemaId, oldDataType As HiddenField
        Protected WithEvents labFieldName As Label
        Protected WithEvents rowsList As Repeater
        Protected WithEvents sumMenu As Tordevik.Control.Validator.ValidatorSummary

        ''' <summary>The field edited (query string fieldName), Nothing on itemadd.aspx.</summary>
        Private ReadOnly Property FieldName As String
            Get
                ' When the page has no txtFieldName box (itemedit.aspx), the name comes from the
                ' query string. itemadd.aspx has the box, so the name is Nothing there.
                Return If(txtFieldName Is Nothing, Request.QueryString("fieldName"), Nothing)
            End Get
        End Property

        Private Sub itemadd_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim bll As New Tordevik.DAL.FormBll()
            Dim schema As DataRow = bll.GetSchema(GetInt("schemaId", 0))
            Dim field As DataRow = If(FieldName Is Nothing, Nothing, bll.GetField(GetInt("schemaId", 0), FieldName))
            ' A schema that is missing, or a field name given on an edit but not found, ends with
            ' a message that leads to the schema list.
            If schema Is Nothing OrElse (FieldName IsNot Nothing AndAlso field Is Nothing) Then
                ShowMessage("字段管理", "该表单或字段不存在。", "schemalist.aspx")
                Return
            End If
            showSchemaName.InnerText = schema("SchemaName")
            ' A new field only needs the schema id; the form stays empty.
            If field Is Nothing Then
                hiddenSchemaId.Value = schema("SchemaId").ToString()
                Return
            End If
            labFieldName.Text = Server.HtmlEncode(FieldName)
            txtFieldLabel.Text = field("FieldLabel")
            txtSize.Text = field("Size").ToString()
            txtSequence.Text = field("Sequence").ToString()
            dropDataType.SelectedValue = field("DataType").ToString()
            ' The loaded data type is kept in oldDataType so a postback can compare it with the
            ' new choice.
            oldDataType.Value = field("DataType").ToString()
            txtFormat.Text = field("Format")
            txtTooltip.Text = field("Tooltip")
            checkFieldProperty.Items(0).Selected = CBool(field("Editable"))
            checkFieldProperty.Items(1).Selected = CBool(field("IsRequired"))
            checkFieldProperty.Items(2).Selected = CBool(field("ShowInList"))
            dplControl.SelectedValue = field("ControlType")
            dplDirectory.SelectedValue = field("Direction").ToString()
            txtWidth.Text = field("Width").ToString()
            txtHeight.Text = field("Height").ToString()
            ' DefaultBox gives the id of the box that holds the default for this control type. It
            ' is looked up in the naming container txtFieldLabel belongs to, and the same
            ' container is passed when saving.
            Dim box As TextBox = CType(txtFieldLabel.NamingContainer.FindControl(CustomFields.fieldadd.DefaultBox(dplControl.SelectedValue)), TextBox)
            box.Text = field("DefaultValue")
            ' A password TextBox does not write out its Text, so the value attribute is set
            ' directly to show the stored default.
            If box Is txtPwd Then txtPwd.Attributes("value") = box.Text
            ' The options text is split into key and value pairs; their count goes into txtNum and
            ' the pairs fill rowsList.
            Dim options As List(Of KeyValuePair(Of String, String)) = Survey.surveyitemadd.OptionRows(field("Options").ToString())
            txtNum.Text = options.Count.ToString()
            Survey.surveyitemadd.ShowRows(rowsList, options)
            ' For the single check box control, the first option fills the value and title boxes,
            ' and the box is checked when the stored default is not empty.
            If box Is txtChkValue AndAlso options.Count > 0 Then
                txtChkValue.Text = options(0).Key
                txtChkTitle.Text = options(0).Value
                checkBox.Checked = field("DefaultValue") <> ""
            End If
        End Sub

        Protected Sub btnSet_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Val then CInt turn the count box into a row count, so "3" gives three option rows
            ' and a blank box gives 0.
            Survey.surveyitemadd.SetRowCount(rowsList, CInt(Val(txtNum.Text)))
        End Sub

        Protected Sub btnSave_Click1(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim bll As New Tordevik.DAL.FormBll()
            Dim schemaId As Integer = GetInt("schemaId", 0)
            ' The taken-name check runs only on an add; an edit keeps the name from the query
            ' string.
            If FieldName Is Nothing AndAlso bll.GetField(schemaId, txtFieldName.Text) IsNot Nothing Then
                ShowMessage("新增字段", "字段名称已经存在", "itemadd.aspx?schemaId=" & schemaId)
                Return
            End If
            Dim form As System.Web.UI.Control = txtFieldLabel.NamingContainer
            ' If(FieldName, ...) saves under the query-string name on an edit and the typed name
            ' on an add. The third argument tells SaveField whether the field is new. Numbers go
            ' through Val, so blank boxes save as 0. DataType is stored as the list's numeric
            ' value and FieldType as the item's text.
            bll.SaveField(schemaId, If(FieldName, txtFieldName.Text), FieldName Is Nothing, New Dictionary(Of String, Object) From {
                {"FieldLabel", txtFieldLabel.Text}, {"Size", CInt(Val(txtSize.Text))}, {"Sequence", CInt(Val(txtSequence.Text))},
                {"DataType", CInt(Val(dropDataType.SelectedValue))}, {"FieldType", dropDataType.SelectedItem.Text}, {"Format", txtFormat.Text}, {"Tooltip", txtTooltip.Text},
                {"Editable", checkFieldProperty.Items(0).Selected}, {"IsRequired", checkFieldProperty.Items(1).Selected}, {"ShowInList", checkFieldProperty.Items(2).Selected},
                {"ControlType", dplControl.SelectedValue}, {"DefaultValue", CustomFields.fieldadd.DefaultValue(dplControl.SelectedValue, form)},
                {"Direction", CInt(Val(dplDirectory.SelectedValue))}, {"Width", CInt(Val(txtWidth.Text))}, {"Height", CInt(Val(txtHeight.Text))},
                {"Options", CustomFields.fieldadd.Options(dplControl.SelectedValue, form)}})
            ' After saving, the user goes back to the schema's field list.
            Response.Redirect("itemlist.aspx?schemaId=" & schemaId)
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("itemlist.aspx?schemaId=" & GetInt("schemaId", 0))
        End Sub

    End Class

    ''' <summary>~/admin/PersonalizedForm/itemedit.aspx?schemaId=N&amp;fieldName=F: the form of <see cref="itemadd"/> on field F.</summary>
    Public Class itemedit
        Inherits itemadd
    End Class

End Namespace
