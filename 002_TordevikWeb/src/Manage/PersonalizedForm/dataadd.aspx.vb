' Builds a data-entry form for a form schema and saves what is posted. On the first request, the
' load handler reads the schema and, on an edit, the row's values, then binds the schema's fields
' to a repeater. Each item shows the field's label and, through FieldHtml, raw HTML inputs named
' "f_" plus the field name. These are not server controls, so saving reads them back with
' PostedValue under the same names. The edit page inherits all of this and swaps in its own
' repeater through Items. datainfo shows one row as plain text.
Namespace Manage.PersonalizedForm

    ''' <summary>~/admin/PersonalizedForm/dataadd.aspx?schemaId=N: new data of form schema N, a row of repAddItem a
    ''' field (its label, and its control as html whose input is named "f_" and the field's name);
    ''' dataedit.aspx?schemaId=N&amp;id=M edits data row M with the same form (a field not editable shown only).</summary>
    Public Class dataadd
        Inherits Base

        Protected WithEvents btnReturn, btnSave As Tordevik.Control.Button
        Protected WithEvents repAddItem As Repeater
        Protected WithEvents showTableName As HtmlGenericControl

        ''' <summary>The data row's values, by field name (empty for new data).</summary>
        Private values As New Dictionary(Of String, String)

        ''' <summary>The data row edited: query string id, 0 for new data.</summary>
        Protected ReadOnly Property DataId As Integer
            Get
                ' The id comes from the query string, and 0 when there is none, which marks new
                ' data everywhere below.
                Return GetInt("id", 0)
            End Get
        End Property

        ''' <summary>The repeater of the fields (repAddItem here, repEditItem on dataedit.aspx).</summary>
        Protected Overridable ReadOnly Property Items As Repeater
            Get
                ' Overridable, so the load handler binds whichever repeater the page has.
                Return repAddItem
            End Get
        End Property

        Private Sub dataadd_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim bll As New Tordevik.DAL.FormBll()
            Dim schema As DataRow = bll.GetSchema(GetInt("schemaId", 0))
            ' Values are fetched only for an existing row. New data keeps the empty dictionary, so
            ' the check below fails only when the schema or the data row is missing.
            If DataId <> 0 AndAlso schema IsNot Nothing Then values = bll.GetDataValues(GetInt("schemaId", 0), DataId)
            If schema Is Nothing OrElse values Is Nothing Then
                ShowMessage("表单数据", "该表单或数据不存在。", "schemalist.aspx")
                Return
            End If
            showTableName.InnerText = schema("SchemaName")
            ' The field rows bound here are the ones the item handler turns into label and input.
            Items.DataSource = bll.GetFields(GetInt("schemaId", 0), "")
            Items.DataBind()
        End Sub

        Protected Sub repAddItem_ItemDataBound(ByVal sender As Object, ByVal e As RepeaterItemEventArgs)
            Dim field As DataRowView = TryCast(e.Item.DataItem, DataRowView)
            ' Header, footer and separator items carry no DataRowView and are skipped.
            If field Is Nothing Then Return
            Dim value As String = Nothing
            ' A field that has no stored value falls back to its DefaultValue, which is every
            ' field when the data is new.
            If Not values.TryGetValue(field("FieldName"), value) Then value = field("DefaultValue")
            CType(e.Item.FindControl("labName"), ITextControl).Text = Server.HtmlEncode(field("FieldLabel"))
            ' New data gets an input for every field. On an edit only Editable fields get one, and
            ' the rest show their encoded value as text, which btnSave_Click1 then leaves out.
            CType(e.Item.FindControl("labCon"), ITextControl).Text = If(DataId = 0 OrElse CBool(field("Editable")), FieldHtml(field.Row, value), Server.HtmlEncode(value))
        End Sub

        ''' <summary>The html of the field's control holding <paramref name="value"/> (a list's chosen values joined by commas).</summary>
        Friend Shared Function FieldHtml(ByVal field As DataRow, ByVal value As String) As String
            ' PostedValue reads the posted value back under this same "f_" name.
            Dim name As String = "f_" & HttpUtility.HtmlAttributeEncode(field("FieldName"))
            ' The comma split gives the chosen option keys: "a,c" gives {"a", "c"}, and for a text
            ' box the whole value is one entry.
            Dim chosen As String() = value.Split(","c)
            ' Options holds one option per line as key|text, and empty lines are dropped. Each
            ' option becomes {encoded key, encoded text after the first "|", checked mark if the
            ' key was chosen}. With value "m", the line "m|Male" gives {"m", "Male", "
            ' checked="checked""}. A line with no "|" uses the whole line as both key and text.
            Dim options As IEnumerable(Of String()) = field("Options").ToString().Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries) _
                .Select(Function(line) New String() {HttpUtility.HtmlAttributeEncode(line.Split("|"c)(0)), HttpUtility.HtmlEncode(line.Substring(line.IndexOf("|"c) + 1)), If(chosen.Contains(line.Split("|"c)(0)), " checked=""checked""", "")})
            Select Case field("ControlType").ToString()
                Case "MultiLineText", "EditorControl"
                    Return "<textarea name=""" & name & """ rows=""5"" cols=""60"">" & HttpUtility.HtmlEncode(value) & "</textarea>"
                Case "CheckBox", "CheckBoxList", "RadioBoxList"
                    Dim inputType As String = If(field("ControlType").ToString() = "RadioBoxList", "radio", "checkbox")
                    ' With Direction 1 the choices stack, joined by <br />; any other Direction
                    ' puts them on one line, joined by spaces.
                    Return String.Join(If(CInt(field("Direction")) = 1, "<br />", " "), options.Select(Function(o) "<label><input type=""" & inputType & """ name=""" & name & """ value=""" & o(0) & """" & o(2) & " />" & o(1) & "</label>"))
                Case "DropDownList", "ListBox"
                    ' A ListBox adds the multiple attribute. The options' checked mark becomes
                    ' selected, the attribute an option uses.
                    Return "<select name=""" & name & """" & If(field("ControlType").ToString() = "ListBox", " multiple=""multiple""", "") & ">" &
                        String.Concat(options.Select(Function(o) "<option value=""" & o(0) & """" & o(2).Replace("checked", "selected") & ">" & o(1) & "</option>")) & "</select>"
                Case Else
                    ' Any other control type is a single input, a password box for PassWordText
                    ' and a text box otherwise, with the value attribute-encoded.
                    Return "<input type=""" & If(field("ControlType").ToString() = "PassWordText", "password", "text") & """ name=""" & name & """ value=""" & HttpUtility.HtmlAttributeEncode(value) & """ />"
            End Select
        End Function

        ''' <summary>The value posted for the field's control (a list's chosen values joined by commas).</summary>
        Friend Shared Function PostedValue(ByVal field As DataRow) As String
            ' GetValues returns every value posted under the name, since a checkbox list posts one
            ' per checked box. They are joined by commas: checked "a" and "c" give "a,c", which
            ' FieldHtml splits back. When nothing is posted, such as with no box checked, the
            ' result is "".
            Return String.Join(",", If(HttpContext.Current.Request.Form.GetValues("f_" & field("FieldName").ToString()), New String() {}))
        End Function

        ''' <summary>Saves the values posted for the fields (those editable, on dataedit.aspx); a required field left empty is refused.</summary>
        Protected Sub btnSave_Click1(ByVal sender As Object, ByVal e As EventArgs)
            Dim bll As New Tordevik.DAL.FormBll()
            Dim posted As New Dictionary(Of String, String)
            For Each field As DataRow In bll.GetFields(GetInt("schemaId", 0), "").Rows
                ' On an edit, fields that cannot be edited had no input, so they are left out of
                ' posted.
                If DataId <> 0 AndAlso Not CBool(field("Editable")) Then Continue For
                Dim value As String = PostedValue(field)
                ' Trim makes a value of only spaces count as empty. The return comes before
                ' SaveData, so no field is saved, not even those already read.
                If CBool(field("IsRequired")) AndAlso value.Trim() = "" Then
                    ShowMessage("表单数据", field("FieldLabel").ToString() & "不能为空。", Request.RawUrl)
                    Return
                End If
                posted(field("FieldName").ToString()) = value
            Next
            ' SaveData gets DataId, which is 0 for new data, together with the values gathered by
            ' field name.
            bll.SaveData(GetInt("schemaId", 0), DataId, posted)
            Response.Redirect("datalist.aspx?schemaId=" & GetInt("schemaId", 0))
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("datalist.aspx?schemaId=" & GetInt("schemaId", 0))
        End Sub

    End Class

    ''' <summary>~/admin/PersonalizedForm/dataedit.aspx?schemaId=N&amp;id=M: the form of <see cref="dataadd"/> on data row M.</summary>
    Public Class dataedit
        Inherits dataadd

        Protected WithEvents repEditItem As Repeater

        ''' <summary>
        ''' The load handler binds this repeater instead of repAddItem.
        ''' </summary>
        Protected Overrides ReadOnly Property Items As Repeater
            Get
                Return repEditItem
            End Get
        End Property

        Protected Sub repEditItem_ItemDataBound(ByVal sender As Object, ByVal e As RepeaterItemEventArgs)
            ' Edit items are filled by the same code as add items; the inherited values and DataId
            ' decide which fields get inputs.
            repAddItem_ItemDataBound(sender, e)
        End Sub

    End Class

    ''' <summary>~/admin/PersonalizedForm/datainfo.aspx?schemaId=N&amp;id=M: data row M, a row of repEditItem a field.</summary>
    Public Class datainfo
        Inherits Base

        Protected WithEvents btnReturn As Tordevik.Control.Button
        Protected WithEvents repEditItem As Repeater
        Protected WithEvents showTableName As HtmlGenericControl

        Private values As Dictionary(Of String, String)

        Private Sub datainfo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim bll As New Tordevik.DAL.FormBll()
            Dim schema As DataRow = bll.GetSchema(GetInt("schemaId", 0))
            ' values stays Nothing when the schema is missing, so the single check below covers a
            ' missing schema as well as a missing row.
            If schema IsNot Nothing Then values = bll.GetDataValues(GetInt("schemaId", 0), GetInt("id", 0))
            If values Is Nothing Then
                ShowMessage("查看数据", "该表单或数据不存在。", "schemalist.aspx")
                Return
            End If
            showTableName.InnerText = schema("SchemaName")
            repEditItem.DataSource = bll.GetFields(GetInt("schemaId", 0), "")
            repEditItem.DataBind()
        End Sub

        Protected Sub repEditItem_ItemDataBound(ByVal sender As Object, ByVal e As RepeaterItemEventArgs)
            Dim field As DataRowView = TryCast(e.Item.DataItem, DataRowView)
            If field Is Nothing Then Return
            CType(e.Item.FindControl("labName"), Label).Text = Server.HtmlEncode(field("FieldLabel"))
            ' Every value is shown as encoded text and no inputs are built, so this page only
            ' displays the row.
            CType(e.Item.FindControl("labCon"), Label).Text = Server.HtmlEncode(values(field("FieldName").ToString()))
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("datalist.aspx?schemaId=" & GetInt("schemaId", 0))
        End Sub

    End Class

End Namespace
