' Form that creates an ad and is also the base class of the update page. The posted adstype
' chooses which group of type-specific inputs is read. TypeInputs returns those inputs in the
' order of TypeColumns, so btnSave_Click can copy each input into the column at the same index,
' using DBNull, or False for the click-stat flag, where the type has no input. The common fields
' and the type columns go to AdsBll.SaveAd together with AdsId and the positions string; AdsId is
' overridden by the update page.
Namespace Manage.Advertisement

    ''' <summary>
    ''' ~/admin/Advertisement/addad.aspx: a new ad of a type (form field adstype: 1 picture, 2 Flash, 3 code, 4 iframe,
    ''' 5 text link) with that type's settings, its time, state, price, weight and positions (valPosition, their codes
    ''' comma-separated); back to the list.
    ''' </summary>
    Public Class addad
        Inherits Base

        Protected WithEvents txtName As Tordevik.Control.TextBox
        Protected WithEvents txtNameTip As HtmlGenericControl
        Protected WithEvents TextBoxType1ImageUrl As Tordevik.Control.TextBox
        Protected WithEvents TextBoxType1Width As Tordevik.Control.TextBox
        Protected WithEvents TextBoxType1Height As Tordevik.Control.TextBox
        Protected WithEvents TextBoxType1LinkUrl As Tordevik.Control.TextBox
        Protected WithEvents RadioButtonListType1Target As RadioButtonList
        Protected WithEvents TextBoxType1Tooltip As Tordevik.Control.TextBox
        Protected WithEvents TextBoxType1TooltipTip As HtmlGenericControl
        Protected WithEvents RadioButtonListType1EnableClickStat As RadioButtonList
        Protected WithEvents TextBoxType2FlashUrl As Tordevik.Control.TextBox
        Protected WithEvents TextBoxType2Width As Tordevik.Control.TextBox
        Protected WithEvents TextBoxType2Height As Tordevik.Control.TextBox
        Protected WithEvents TextBoxType3Code As Tordevik.Control.TextBox
        Protected WithEvents TextBoxType4Url As Tordevik.Control.TextBox
        Protected WithEvents TextBoxType4Width As Tordevik.Control.TextBox
        Protected WithEvents TextBoxType4Height As Tordevik.Control.TextBox
        Protected WithEvents TextBoxType5LinkText As Tordevik.Control.TextBox
        Protected WithEvents TextBoxType5LinkUrl As Tordevik.Control.TextBox
        Protected WithEvents RadioButtonListType5Target As RadioButtonList
        Protected WithEvents TextBoxType5Description As Tordevik.Control.TextBox
        Protected WithEvents RadioButtonListType5EnableClickStat As RadioButtonList
        Protected WithEvents txtStartDate As TextBox
        Protected WithEvents txtExpireDate As TextBox
        Protected WithEvents txtExpireDateTip As HtmlGenericControl
        Protected WithEvents chkIsEnable As CheckBox
        Protected WithEvents CheckBoxStatViewCount As CheckBox
        Protected WithEvents txtPrice As Tordevik.Control.TextBox
        Protected WithEvents txtPriceTip As HtmlGenericControl
        Protected WithEvents txtShowOrder As Tordevik.Control.TextBox
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer5 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnSave As Tordevik.Control.Button
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents valPosition As TextBox
        Protected WithEvents hidSiteID As HiddenField
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary

        ''' <summary>The columns that depend on the ad's type.</summary>
        Protected Shared ReadOnly TypeColumns As String() = {"MediaUrl", "Width", "Height", "LinkUrl", "LinkTarget", "LinkText", "Code", "EnableClickStat"}

        ''' <summary>The inputs of <paramref name="adsType"/> for <see cref="TypeColumns"/>, Nothing where the type has none.</summary>
        Protected Function TypeInputs(ByVal adsType As Integer) As WebControl()
            ' Each array has eight slots, one for each entry of TypeColumns. For example, type 2
            ' fills MediaUrl, Width and Height from the Flash inputs and leaves the other five
            ' slots Nothing.
            Select Case adsType
                Case 1 : Return {TextBoxType1ImageUrl, TextBoxType1Width, TextBoxType1Height, TextBoxType1LinkUrl, RadioButtonListType1Target, TextBoxType1Tooltip, Nothing, RadioButtonListType1EnableClickStat}
                Case 2 : Return {TextBoxType2FlashUrl, TextBoxType2Width, TextBoxType2Height, Nothing, Nothing, Nothing, Nothing, Nothing}
                Case 3 : Return {Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, TextBoxType3Code, Nothing}
                Case 4 : Return {TextBoxType4Url, TextBoxType4Width, TextBoxType4Height, Nothing, Nothing, Nothing, Nothing, Nothing}
                ' Case Else covers 5 and any other value. Type 1 puts its tooltip in the LinkText
                ' slot, type 5 puts its link text there, and type 5 stores its description in the
                ' Code slot.
                Case Else : Return {Nothing, Nothing, Nothing, TextBoxType5LinkUrl, RadioButtonListType5Target, TextBoxType5LinkText, TextBoxType5Description, RadioButtonListType5EnableClickStat}
            End Select
        End Function

        ''' <summary>The ad edited: 0 here, its id on the update page.</summary>
        Protected Overridable ReadOnly Property AdsId As Integer
            Get
                Return 0
            End Get
        End Property

        Protected Overridable ReadOnly Property AdsType As Integer
            Get
                ' Read directly from the posted form, so it only has a value on a postback. Val
                ' turns a missing or non-numeric value into 0.
                Return CInt(Val(Request.Form("adstype")))
            End Get
        End Property

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            If AdsType < 1 OrElse AdsType > 5 Then ShowMessage("提示", "请选择广告类型！", Request.RawUrl)
            ' AndAlso binds tighter than OrElse, so the test reads: the end date is not a date, or
            ' a start date was given and is not a date. An empty start date is allowed.
            If Not IsDate(txtExpireDate.Text) OrElse txtStartDate.Text <> "" AndAlso Not IsDate(txtStartDate.Text) Then
                ' Marks the date container as failed, sets its message, and stops before anything
                ' is saved.
                ValidatorContainer5.IsValid = False
                ValidatorContainer5.ErrorMessage = "开始日期或结束日期不是日期。"
                Return
            End If
            ' An empty start date is stored as DBNull, and CObj gives both branches the Object
            ' type. Price and ShowOrder go through Val, so 12.5abc becomes 12.5 and an empty box
            ' becomes 0.
            Dim values As New Dictionary(Of String, Object) From {
                {"AdsName", txtName.Text.Trim()}, {"AdsType", AdsType}, {"StatViewCount", CheckBoxStatViewCount.Checked}, {"IsEnable", chkIsEnable.Checked},
                {"StartDate", If(txtStartDate.Text = "", DBNull.Value, CObj(CDate(txtStartDate.Text)))}, {"ExpireDate", CDate(txtExpireDate.Text)},
                {"Price", CDec(Val(txtPrice.Text))}, {"ShowOrder", CInt(Val(txtShowOrder.Text))}}
            Dim inputs As WebControl() = TypeInputs(AdsType)
            For i As Integer = 0 To TypeColumns.Length - 1
                ' A RadioButtonList gives its selected value. Slot 7 becomes True only for "1",
                ' while the target slot keeps the raw value.
                If TypeOf inputs(i) Is ListControl Then
                    values(TypeColumns(i)) = If(i = 7, CObj(CType(inputs(i), ListControl).SelectedValue = "1"), CType(inputs(i), ListControl).SelectedValue)
                Else
                    ' Empty slots become DBNull, except slot 7, which becomes False. Text boxes
                    ' are trimmed. Example: for type 3 only Code holds text and EnableClickStat is
                    ' False.
                    values(TypeColumns(i)) = If(inputs(i) Is Nothing, If(i = 7, CObj(False), DBNull.Value), CType(inputs(i), TextBox).Text.Trim())
                End If
            Next
            ' The comma-separated position codes in valPosition are passed on unparsed.
            Call New Tordevik.DAL.AdsBll().SaveAd(AdsId, values, valPosition.Text)
            Response.Redirect("adlist.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("adlist.aspx")
        End Sub

    End Class

End Namespace
