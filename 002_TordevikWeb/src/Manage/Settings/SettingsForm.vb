' Maps page controls to stored site settings under keys of the form "prefix.ControlID".
' LoadSettings fills controls from the stored values, and SaveSettings writes them back using the
' same per-type conversion, so a saved value reads back the same way. Derived pages pass the same
' prefix and the same control list to both methods, so each key SaveSettings writes is the key
' LoadSettings later looks up. CheckBoxList is tested before ListControl because a CheckBoxList is
' itself a ListControl.
Namespace Manage.Settings

    ''' <summary>A page of settings: its fields are shown from, and saved to, the site's settings under "prefix.ControlID".</summary>
    Public MustInherit Class SettingsForm
        Inherits Base

        ''' <summary>Shows the saved values in the fields; a field with none keeps its own default.</summary>
        Protected Sub LoadSettings(ByVal prefix As String, ByVal ParamArray fields() As WebControl)
            Dim values As Dictionary(Of String, String) = New Tordevik.Config.Settings().GetValues(prefix & ".")
            For Each field As WebControl In fields
                Dim value As String = Nothing
                ' The key is the prefix plus the control's ID: prefix "basesetting" and ID
                ' "txtFontSize" look up "basesetting.txtFontSize".
                If Not values.TryGetValue(prefix & "." & field.ID, value) Then Continue For
                If TypeOf field Is CheckBoxList Then
                    For Each item As ListItem In CType(field, CheckBoxList).Items
                        ' The stored value is a comma list. "a,c" ticks the items valued a and c
                        ' and unticks every other item.
                        item.Selected = value.Split(","c).Contains(item.Value)
                    Next
                ElseIf TypeOf field Is ListControl Then
                    CType(field, ListControl).SelectedValue = value
                ElseIf TypeOf field Is CheckBox Then
                    ' CBool parses the "True"/"False" text that SaveSettings writes. Text that is
                    ' neither a Boolean nor a number throws InvalidCastException.
                    CType(field, CheckBox).Checked = CBool(value)
                Else
                    ' Any control that matches none of the cases above must implement
                    ' ITextControl, or this cast fails.
                    CType(field, ITextControl).Text = value
                End If
            Next
        End Sub

        ''' <summary>
        ''' Collects every control's value under its key and stores them all with one Save call.
        ''' </summary>
        Protected Sub SaveSettings(ByVal prefix As String, ByVal ParamArray fields() As WebControl)
            Dim values As New Dictionary(Of String, String)
            For Each field As WebControl In fields
                If TypeOf field Is CheckBoxList Then
                    ' Joins the values of the ticked items with commas, such as "a,c". If nothing
                    ' is ticked, it saves an empty string.
                    values(prefix & "." & field.ID) = String.Join(",", From item As ListItem In CType(field, CheckBoxList).Items Where item.Selected Select item.Value)
                ElseIf TypeOf field Is ListControl Then
                    values(prefix & "." & field.ID) = CType(field, ListControl).SelectedValue
                ElseIf TypeOf field Is CheckBox Then
                    ' Boolean.ToString gives "True" or "False", which CBool in LoadSettings reads
                    ' back.
                    values(prefix & "." & field.ID) = CType(field, CheckBox).Checked.ToString()
                Else
                    values(prefix & "." & field.ID) = CType(field, ITextControl).Text
                End If
            Next
            Call New Tordevik.Config.Settings().Save(values)
        End Sub

        ''' <summary>
        ''' Shared Back handler for the settings pages. updatescoresetting shadows it to go to the
        ''' score list instead.
        ''' </summary>
        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("~/admin/desktop.aspx")
        End Sub

    End Class

End Namespace
