Namespace Tordevik.Control.Validator

    ''' <summary>
    ''' A string whose length lies within LowerBound and UpperBound and, when Regex is set, which the
    ''' pattern matches as a whole. Regex is written as in a script string: a backslash takes the next
    ''' character as it is, so "\\." stands for "\." (a dot).
    ''' </summary>
    Public Class InputStringClientValidator
        Inherits ClientValidator

        Public Property LowerBound As Integer
        Public Property UpperBound As Integer = Integer.MaxValue
        Public Property Regex As String

        Private ReadOnly Property Pattern As String
            Get
                Return System.Text.RegularExpressions.Regex.Replace(If(Regex, ""), "\\(.)", "$1")
            End Get
        End Property

        Protected Friend Overrides Function Check(value As String, container As ValidatorContainer) As Boolean
            Return value.Length >= LowerBound AndAlso value.Length <= UpperBound AndAlso
                (Pattern = "" OrElse System.Text.RegularExpressions.Regex.IsMatch(value, "\A(?:" & Pattern & ")\z"))
        End Function

        Protected Friend Overrides Function ClientRule(container As ValidatorContainer) As Dictionary(Of String, Object)
            Return New Dictionary(Of String, Object) From {{"t", "string"}, {"lo", LowerBound}, {"up", UpperBound}, {"re", Pattern}}
        End Function
    End Class

    ''' <summary>A whole number (an Integer, with an optional minus sign).</summary>
    Public Class InputNumberClientValidator
        Inherits ClientValidator

        Friend Shared Function IsWholeNumber(value As String) As Boolean
            Dim number As Integer
            Return System.Text.RegularExpressions.Regex.IsMatch(value, "\A-?[0-9]+\z") AndAlso Integer.TryParse(value, number)
        End Function

        Protected Friend Overrides Function Check(value As String, container As ValidatorContainer) As Boolean
            Return IsWholeNumber(value)
        End Function

        Protected Friend Overrides Function ClientRule(container As ValidatorContainer) As Dictionary(Of String, Object)
            Return New Dictionary(Of String, Object) From {{"t", "number"}}
        End Function
    End Class

    ''' <summary>A decimal number: digits with an optional minus sign and an optional fraction.</summary>
    Public Class InputDecimalClientValidator
        Inherits ClientValidator

        Friend Shared Function IsDecimal(value As String) As Boolean
            Return System.Text.RegularExpressions.Regex.IsMatch(value, "\A-?[0-9]+(\.[0-9]+)?\z")
        End Function

        Protected Friend Overrides Function Check(value As String, container As ValidatorContainer) As Boolean
            Return IsDecimal(value)
        End Function

        Protected Friend Overrides Function ClientRule(container As ValidatorContainer) As Dictionary(Of String, Object)
            Return New Dictionary(Of String, Object) From {{"t", "decimal"}}
        End Function
    End Class

    ''' <summary>A whole number from MinValue to MaxValue, both included.</summary>
    Public Class NumberRangeClientValidator
        Inherits ClientValidator

        Public Property MinValue As Integer
        Public Property MaxValue As Integer

        Protected Friend Overrides Function Check(value As String, container As ValidatorContainer) As Boolean
            Return InputNumberClientValidator.IsWholeNumber(value) AndAlso CInt(value) >= MinValue AndAlso CInt(value) <= MaxValue
        End Function

        Protected Friend Overrides Function ClientRule(container As ValidatorContainer) As Dictionary(Of String, Object)
            Return New Dictionary(Of String, Object) From {{"t", "range"}, {"whole", True}, {"min", MinValue}, {"max", MaxValue}}
        End Function
    End Class

    ''' <summary>A decimal number from MinValue to MaxValue, both included.</summary>
    Public Class DecimalRangeClientValidator
        Inherits ClientValidator

        Public Property MinValue As Decimal
        Public Property MaxValue As Decimal

        Protected Friend Overrides Function Check(value As String, container As ValidatorContainer) As Boolean
            Return InputDecimalClientValidator.IsDecimal(value) AndAlso
                Decimal.Parse(value, Globalization.CultureInfo.InvariantCulture) >= MinValue AndAlso
                Decimal.Parse(value, Globalization.CultureInfo.InvariantCulture) <= MaxValue
        End Function

        Protected Friend Overrides Function ClientRule(container As ValidatorContainer) As Dictionary(Of String, Object)
            Return New Dictionary(Of String, Object) From {{"t", "range"}, {"whole", False}, {"min", MinValue}, {"max", MaxValue}}
        End Function
    End Class

    ''' <summary>The same value as the control whose ID is DestinationId (for instance a password typed twice).</summary>
    Public Class CompareClientValidator
        Inherits ClientValidator

        Public Property DestinationId As String

        Protected Friend Overrides Function Check(value As String, container As ValidatorContainer) As Boolean
            Return value = container.ValueOf(DestinationId)
        End Function

        Protected Friend Overrides Function ClientRule(container As ValidatorContainer) As Dictionary(Of String, Object)
            Return New Dictionary(Of String, Object) From {{"t", "compare"}, {"dest", container.FindPeer(DestinationId).ClientID}}
        End Function
    End Class

    ''' <summary>A drop-down list on any item but the first (the first one asks the user to choose).</summary>
    Public Class DropDownListClientValidator
        Inherits ClientValidator

        Protected Friend Overrides Function Check(value As String, container As ValidatorContainer) As Boolean
            Return CType(container.FindPeer(container.ControlToValidate), WebControls.ListControl).SelectedIndex > 0
        End Function

        Protected Friend Overrides Function ClientRule(container As ValidatorContainer) As Dictionary(Of String, Object)
            Return New Dictionary(Of String, Object) From {{"t", "dropdown"}}
        End Function
    End Class

    ''' <summary>
    ''' A rule the page's own script decides: the browser calls the function named ClientFunction with
    ''' the value, and a result of false fails. The rule lives in page script only, so the server
    ''' passes it.
    ''' </summary>
    Public Class CustomClientValidator
        Inherits ClientValidator

        Public Property ClientFunction As String

        Protected Friend Overrides Function Check(value As String, container As ValidatorContainer) As Boolean
            Return True
        End Function

        Protected Friend Overrides Function ClientRule(container As ValidatorContainer) As Dictionary(Of String, Object)
            Return New Dictionary(Of String, Object) From {{"t", "custom"}, {"fn", ClientFunction}}
        End Function
    End Class

    ''' <summary>
    ''' A rule a web service decides: the browser calls the page function named BeforeAjaxCall for the
    ''' request data (false skips the call), posts it as JSON to Url, and passes when the answer is
    ''' true; the function named Callback is then given that answer and may return another verdict.
    ''' The data comes from page script only, so the server passes it.
    ''' </summary>
    Public Class AjaxClientValidator
        Inherits ClientValidator

        Public Property Url As String
        Public Property BeforeAjaxCall As String
        Public Property Callback As String

        Protected Friend Overrides Function Check(value As String, container As ValidatorContainer) As Boolean
            Return True
        End Function

        Protected Friend Overrides Function ClientRule(container As ValidatorContainer) As Dictionary(Of String, Object)
            Return New Dictionary(Of String, Object) From {{"t", "ajax"}, {"url", Url}, {"before", BeforeAjaxCall}, {"cb", Callback}}
        End Function
    End Class

End Namespace
