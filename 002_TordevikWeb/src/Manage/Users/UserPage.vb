' Shows and saves one user record by matching page controls to column names through reflection. A
' derived page only declares its controls and gets loading and saving for their columns. On the
' first load the row is read, and ShowUser writes each column into every control that ControlsOf
' finds. On save, ReadUser gathers the editable controls' values into a column-to-value map for
' UpdateUser, and the password is set on its own. Profile pages switch the user to the signed-in
' one and the return page to viewbaseinfo.aspx.
Namespace Manage.Users

    ''' <summary>
    ''' Base of the pages that show or edit one user's record (tordevik_Users): the user of ?userId=, or
    ''' on the profile pages the signed-in user. Each control named after a column shows it: txtX, lblX,
    ''' lblXHTML, LiteralScoreN for ExtScoreN (text), rblX, dplX (the list's value; IsApproved and IsLockedOut are lists of "0" yes, "1" no);
    ''' btnOk saves the columns of the page's text boxes and lists. A dplPic lists the avatars to pick from.
    ''' </summary>
    Public Class UserPage
        Inherits Base

        ''' <summary>
        ''' These columns are never shown or read back, because ControlsOf yields nothing for them.
        ''' The password therefore changes only through SetPassword in btnOk_Click.
        ''' </summary>
        Private Shared ReadOnly Hidden() As String = {"Password", "PasswordSalt"}
        ''' <summary>
        ''' Boolean columns that lists carry as "0" for True and "1" for False. Labels show them
        ''' through Names after True is turned into 1.
        ''' </summary>
        Private Shared ReadOnly YesNo() As String = {"IsApproved", "IsLockedOut"}
        ''' <summary>What a label shows for the values (0, 1, ...) of these columns.</summary>
        Private Shared ReadOnly Names As New Dictionary(Of String, String()) From {
            {"IsApproved", {"否", "是"}}, {"IsLockedOut", {"否", "是"}}, {"Sex", {"男", "女", "保密"}},
            {"IDType", {"", "身份证", "军官证", "学生证", "其他"}}, {"SignStatus", {"是", "否"}}}

        Private ReadOnly Property IsProfile As Boolean
            Get
                Return AppRelativeVirtualPath.StartsWith("~/admin/profile/")
            End Get
        End Property

        Protected ReadOnly Property UserId As Integer
            Get
                ' On a profile page the query string is ignored and the signed-in user is edited;
                ' elsewhere the userId parameter is used.
                Return If(IsProfile, CurrentUser.UserId, GetInt("userId", 0))
            End Get
        End Property

        Protected ReadOnly Property BackUrl As String
            Get
                Return If(IsProfile, "viewbaseinfo.aspx", "list.aspx")
            End Get
        End Property

        ''' <summary>
        ''' Looks the control up as a property, because WithEvents members are properties in Visual
        ''' Basic. The match ignores case and includes non-public members. It gives Nothing when no
        ''' member has the name or when its value is not a Control.
        ''' </summary>
        Private Function ControlOf(ByVal name As String) As System.Web.UI.Control
            Dim field As Reflection.PropertyInfo = Me.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.IgnoreCase)
            Return If(field Is Nothing, Nothing, TryCast(field.GetValue(Me, Nothing), System.Web.UI.Control))
        End Function

        ''' <summary>
        ''' Builds candidate names for a column and keeps only those the page has. For example,
        ''' ExtScore3 tries txtExtScore3, lblExtScore3, rblExtScore3, dplExtScore3, lblExtScore3HTML
        ''' and LiteralScore3. Substring(8) cuts off the eight letters of "ExtScore".
        ''' </summary>
        Private Iterator Function ControlsOf(ByVal column As String) As IEnumerable(Of System.Web.UI.Control)
            If Hidden.Contains(column) Then Return
            Dim names As New List(Of String) From {"txt" & column, "lbl" & column, "rbl" & column, "dpl" & column, "lbl" & column & "HTML"}
            If column.StartsWith("ExtScore") Then names.Add("LiteralScore" & column.Substring(8))
            For Each name As String In names
                Dim shown As System.Web.UI.Control = ControlOf(name)
                If shown IsNot Nothing Then Yield shown
            Next
        End Function

        Private Sub ShowUser(ByVal row As DataRow)
            For Each column As DataColumn In row.Table.Columns
                Dim value As Object = row(column)
                For Each shown In ControlsOf(column.ColumnName)
                    ' Labels get display text. A column listed in Names uses its value as an
                    ' index, so Sex 2 shows 保密 and IsApproved True becomes 1 and shows 是. Other
                    ' values show as their string, and every label text is HTML-encoded.
                    If TypeOf shown Is Label Then
                        If YesNo.Contains(column.ColumnName) Then value = If(CBool(value), 1, 0)
                        CType(shown, Label).Text = HttpUtility.HtmlEncode(If(Names.ContainsKey(column.ColumnName), Names(column.ColumnName)(CInt(value)), Convert.ToString(value)))
                    ElseIf YesNo.Contains(column.ColumnName) Then
                        ' The lists for IsApproved and IsLockedOut select "0" for True and "1" for
                        ' False.
                        CType(shown, ListControl).SelectedValue = If(CBool(value), "0", "1")
                    Else
                        ' Text boxes and literals take the value's string. For other list
                        ' controls, setting Text selects the item with that value, so rblSex given
                        ' "1" selects its "1" item.
                        CType(shown, ITextControl).Text = Convert.ToString(value)
                    End If
                Next
            Next
        End Sub

        ''' <summary>The columns that the page's text boxes and lists edit, with their values.</summary>
        Private Function ReadUser() As Dictionary(Of String, Object)
            Dim values As New Dictionary(Of String, Object)
            ' Reads the row again only for its columns and their types. The key set is exactly the
            ' columns that have an editable control, so labels and literals are never written
            ' back.
            For Each column As DataColumn In New Tordevik.MembershipModule.BLL.Users().GetUserRow(UserId).Table.Columns
                For Each shown In ControlsOf(column.ColumnName).OfType(Of IEditableTextControl)()
                    Dim text As String = shown.Text.Trim()
                    ' IsApproved and IsLockedOut become True when "0" was chosen. String columns
                    ' keep the trimmed text. Other columns go through Val and CInt, so "15abc"
                    ' saves 15 and an empty box saves 0.
                    values(column.ColumnName) = If(YesNo.Contains(column.ColumnName), CObj(text = "0"), If(column.DataType Is GetType(String), CObj(text), CInt(Val(text))))
                Next
            Next
            Return values
        End Function

        Private Sub UserPage_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim row As DataRow = New Tordevik.MembershipModule.BLL.Users().GetUserRow(UserId)
            If row Is Nothing Then
                ShowMessage("用户不存在", "没有这个用户。", BackUrl)
            Else
                ShowUser(row)
            End If
            ' Only pages that declare dplPic get the avatar list, with each Url as both the text
            ' and the value.
            Dim pics As DropDownList = TryCast(ControlOf("dplPic"), DropDownList)
            If pics Is Nothing Then Return
            pics.DataSource = New Tordevik.MembershipModule.BLL.UserPics().GetPics()
            pics.DataTextField = "Url"
            pics.DataValueField = "Url"
            pics.DataBind()
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim users As New Tordevik.MembershipModule.BLL.Users()
            ' ReadUser never holds Password, so this record update leaves the password as it is.
            users.UpdateUser(UserId, ReadUser())
            Dim password As ITextControl = TryCast(ControlOf("txtPassword"), ITextControl)
            ' An empty password box keeps the current password.
            If password IsNot Nothing AndAlso password.Text <> "" Then users.SetPassword(UserId, password.Text)
            ShowMessage("保存成功", "用户信息已保存。", BackUrl)
        End Sub

        ''' <summary>Counts the score as the sum of the extended scores.</summary>
        Protected Sub btnCount_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' Sets Score to the sum of txtExtScore1 to txtExtScore8 through Val, so 10, 5 and six
            ' empty boxes give 15. The page must declare txtScore and all eight boxes, because a
            ' missing one is Nothing here. This fills the box only; btnOk saves it.
            CType(ControlOf("txtScore"), ITextControl).Text = Enumerable.Range(1, 8).Sum(Function(i) CInt(Val(CType(ControlOf("txtExtScore" & i), ITextControl).Text))).ToString()
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect(BackUrl)
        End Sub

        ''' <summary>
        ''' Does the same as btnBack_Click under the other handler name.
        ''' </summary>
        Protected Sub bntBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect(BackUrl)
        End Sub

    End Class

End Namespace
