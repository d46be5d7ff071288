Namespace Manage.CustomFields

    ''' <summary>~/admin/CustomFields/fieldadd.aspx?classId=N: a new custom field of class N. The field's control
    ''' (dplControl) says which box holds its default value and whether it has options (rowsList, their
    ''' number set by btnSet; a check box has the one of txtChkValue, txtChkTitle).</summary>
    Public Class fieldadd
        Inherits Base

        Protected WithEvents ValidatorContainer1, ValidatorContainer2, ValidatorContainer3, ValidatorContainer4, ValidatorContainer5,
            ValidatorContainer6, ValidatorContainer7, ValidatorContainer8, ValidatorContainer9 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack, btnOk As Tordevik.Control.Button
        Protected WithEvents btnSet As Button
        Protected WithEvents checkBox As CheckBox
        Protected WithEvents dplControl, dplDataType, dplDirectory As DropDownList
        Protected WithEvents dplControlTip, txtFieldNameTip, txtHeightTip, txtNameTip, txtNumTip, txtOrderTip, txtSizeTip, txtToolTip, txtWidthTip As HtmlGenericControl
        Protected WithEvents hiddenClassId As HiddenField
        Protected WithEvents lblClassName As Literal
        Protected WithEvents rdRequired As RadioButtonList
        Protected WithEvents rowsList As Repeater
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtChkTitle, txtChkValue, txtDateDefaultValue, txtDefaultValue, txtFieldName, txtHeight, txtMultiLine, txtName, txtNum,
            txtOrder, txtPwd, txtSize, txtTimeDefautValue, txtTool, txtUrl, txtWidth As TextBox

        Private Sub fieldadd_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim name As String = New Tordevik.DAL.CustomFieldBll().GetClassName(GetInt("classId", 0))
            If name Is Nothing Then
                ShowMessage("新增自定义字段", "该分类不存在。", "fieldclasslist.aspx")
                Return
            End If
            hiddenClassId.Value = GetInt("classId", 0).ToString()
            lblClassName.Text = Server.HtmlEncode(name)
        End Sub

        ''' <summary>The default value that the form gives a field with the control <paramref name="controlType"/>:
        ''' from the box of that control, found in <paramref name="form"/>.</summary>
        Friend Shared Function DefaultValue(ByVal controlType As String, ByVal form As System.Web.UI.Control) As String
            If controlType = "CheckBox" AndAlso Not CType(form.FindControl("checkBox"), CheckBox).Checked Then Return ""
            Return CType(form.FindControl(DefaultBox(controlType)), TextBox).Text
        End Function

        ''' <summary>The ID of the box that holds the default value of a field with the control <paramref name="controlType"/>
        ''' (a check box's when it is checked).</summary>
        Friend Shared Function DefaultBox(ByVal controlType As String) As String
            Select Case controlType
                Case "MultiLineText", "EditorControl" : Return "txtMultiLine"
                Case "PassWordText" : Return "txtPwd"
                Case "DateSelectBox" : Return "txtDateDefaultValue"
                Case "TimeSelectBox" : Return "txtTimeDefautValue"
                Case "UploadFile", "UploadSelectFile" : Return "txtUrl"
                Case "CheckBox" : Return "txtChkValue"
                Case Else : Return "txtDefaultValue"
            End Select
        End Function

        ''' <summary>The field's values that the form in <paramref name="form"/> gives, named as their columns (all but its class and name).</summary>
        Friend Shared Function FormValues(ByVal form As System.Web.UI.Control) As Dictionary(Of String, Object)
            Dim box As Func(Of String, String) = Function(id) CType(form.FindControl(id), TextBox).Text
            Dim choice As Func(Of String, String) = Function(id) CType(form.FindControl(id), ListControl).SelectedValue
            Return New Dictionary(Of String, Object) From {
                {"Name", box("txtName")}, {"ToolTip", box("txtTool")}, {"IsRequired", choice("rdRequired") = "0"}, {"Sequence", CInt(Val(box("txtOrder")))},
                {"FieldType", choice("dplDataType")}, {"ControlType", choice("dplControl")}, {"Size", CInt(Val(box("txtSize")))}, {"Width", CInt(Val(box("txtWidth")))},
                {"Height", CInt(Val(box("txtHeight")))}, {"Direction", CInt(Val(choice("dplDirectory")))},
                {"DefaultValue", DefaultValue(choice("dplControl"), form)}, {"Options", Options(choice("dplControl"), form)}}
        End Function

        ''' <summary>The options that the form gives a field with the control <paramref name="controlType"/>, a line
        ''' "value|title" each: those of rowsList for a list, the one of txtChkValue, txtChkTitle for a check box.</summary>
        Friend Shared Function Options(ByVal controlType As String, ByVal form As System.Web.UI.Control) As String
            Dim rows As New List(Of KeyValuePair(Of String, String))
            Select Case controlType
                Case "CheckBoxList", "RadioBoxList", "DropDownList", "ListBox"
                    rows = Survey.surveyitemadd.EnteredRows(CType(form.FindControl("rowsList"), Repeater)).Where(Function(row) row.Value.Trim() <> "").ToList()
                Case "CheckBox"
                    rows.Add(New KeyValuePair(Of String, String)(CType(form.FindControl("txtChkValue"), TextBox).Text, CType(form.FindControl("txtChkTitle"), TextBox).Text))
            End Select
            Return String.Join(vbLf, rows.Select(Function(row) row.Key & "|" & row.Value))
        End Function

        Protected Sub btnSet_Click(ByVal sender As Object, ByVal e As EventArgs)
            Survey.surveyitemadd.SetRowCount(rowsList, CInt(Val(txtNum.Text)))
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim bll As New Tordevik.DAL.CustomFieldBll()
            If bll.FieldExists(txtFieldName.Text) Then
                ShowMessage("新增自定义字段", "字段名称已被占用", "fieldadd.aspx?classId=" & hiddenClassId.Value)
                Return
            End If
            Dim values As Dictionary(Of String, Object) = FormValues(txtFieldName.NamingContainer)
            values.Add("FieldClassId", CInt(hiddenClassId.Value))
            values.Add("FieldName", txtFieldName.Text)
            bll.AddField(values)
            Response.Redirect("fieldlist.aspx?classId=" & hiddenClassId.Value)
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("fieldlist.aspx?classId=" & hiddenClassId.Value)
        End Sub

    End Class

End Namespace
