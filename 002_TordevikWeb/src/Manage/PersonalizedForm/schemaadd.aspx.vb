' Serves both adding a form schema and, through the derived schemaedit page, editing one. Whether
' the page edits depends only on whether its markup declares hiddenSchemaId. Without it, the load
' picks the "0" purview and the save demands an unused table name. With it, the load fills the
' form from the schema row and the save leaves the table name alone. Allowed roles are stored in
' UserGroups as a comma-joined list of role ids, split on load and joined on save.
Namespace Manage.PersonalizedForm

    ''' <summary>~/admin/PersonalizedForm/schemaadd.aspx: a new form schema with its table name; schemaedit.aspx?schemaId=N
    ''' edits schema N with the same form (its table name kept). Who may send the form: dropPurviewType "0" all,
    ''' "1" those signed in, "2" the roles checked in dropUserGroup.</summary>
    Public Class schemaadd
        Inherits Base

        Protected WithEvents TextBoxDescription, txtFormFaultSchema, txtFormPath, txtFormSucessSchema, txtSchemaName, txtTableName As TextBox
        Protected WithEvents TextBoxDescriptionTip, txtFormFaultSchemaTip, txtFormPathTip, txtFormSucessSchemaTip, txtSchemaNameTip, txtTableNameTip As HtmlGenericControl
        Protected WithEvents ValidatorContainer1, ValidatorContainer2, ValidatorContainer3, ValidatorContainer4, ValidatorContainer5, ValidatorContainer6 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnReturn, btnSave As Tordevik.Control.Button
        Protected WithEvents dropPurviewType As RadioButtonList
        Protected WithEvents dropUserGroup As CheckBoxList
        Protected WithEvents hiddenSchemaId As HiddenField
        Protected WithEvents sumMenu As Tordevik.Control.Validator.ValidatorSummary

        Private Sub schemaadd_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            ' Roles are bound before the edit branch so that the checkbox items exist when the
            ' stored groups are matched against them.
            dropUserGroup.DataSource = New Tordevik.MembershipModule.BLL.Roles().GetRoles()
            dropUserGroup.DataTextField = "RoleName"
            dropUserGroup.DataValueField = "RoleId"
            dropUserGroup.DataBind()
            If hiddenSchemaId Is Nothing Then
                dropPurviewType.SelectedValue = "0"
                Return
            End If
            Dim schema As DataRow = New Tordevik.DAL.FormBll().GetSchema(GetInt("schemaId", 0))
            If schema Is Nothing Then
                ShowMessage("修改数据表单", "该表单不存在。", "schemalist.aspx")
                Return
            End If
            hiddenSchemaId.Value = schema("SchemaId").ToString()
            txtSchemaName.Text = schema("SchemaName")
            TextBoxDescription.Text = schema("Description")
            dropPurviewType.SelectedValue = schema("PurviewType").ToString()
            ' A stored value of "2,5" ticks the roles whose values are "2" and "5". Values are
            ' compared as whole strings, so "2" does not match "12".
            Dim groups As String() = schema("UserGroups").ToString().Split(","c)
            For Each item As ListItem In dropUserGroup.Items
                item.Selected = groups.Contains(item.Value)
            Next
            txtFormPath.Text = schema("FormPath")
            txtFormSucessSchema.Text = schema("FormSucessSchema")
            txtFormFaultSchema.Text = schema("FormFaultSchema")
        End Sub

        Protected Sub btnSave_Click1(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim bll As New Tordevik.DAL.FormBll()
            ' Val turns an empty or non-numeric purview selection into 0. The UserGroups join is
            ' the exact inverse of the split done on load.
            Dim values As New Dictionary(Of String, Object) From {
                {"SchemaName", txtSchemaName.Text}, {"Description", TextBoxDescription.Text}, {"PurviewType", CInt(Val(dropPurviewType.SelectedValue))},
                {"UserGroups", String.Join(",", dropUserGroup.Items.Cast(Of ListItem)().Where(Function(i) i.Selected).Select(Function(i) i.Value))},
                {"FormPath", txtFormPath.Text}, {"FormSucessSchema", txtFormSucessSchema.Text}, {"FormFaultSchema", txtFormFaultSchema.Text}}
            ' The table name is checked and stored only when adding; leaving TableName out of the
            ' dictionary on edit keeps the existing one.
            If hiddenSchemaId Is Nothing Then
                If bll.TableNameExists(txtTableName.Text) Then
                    ShowMessage("新增数据表单", "数据表名称已经存在", "schemaadd.aspx")
                    Return
                End If
                values("TableName") = txtTableName.Text
            End If
            ' Adding passes 0; editing passes the id kept in the hidden field since load, not the
            ' query string.
            bll.SaveSchema(If(hiddenSchemaId Is Nothing, 0, CInt(hiddenSchemaId.Value)), values)
            Response.Redirect("schemalist.aspx")
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("schemalist.aspx")
        End Sub

    End Class

    ''' <summary>~/admin/PersonalizedForm/schemaedit.aspx?schemaId=N: the form of <see cref="schemaadd"/> on schema N.</summary>
    Public Class schemaedit
        Inherits schemaadd
    End Class

End Namespace
