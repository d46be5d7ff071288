''' <summary>
''' The validator containers' rules on the server: a page holding the inputs and containers goes
''' through a request and validates on load; each container and Page.IsValid tell the outcome.
''' </summary>
Public Class ValidatorTests

    ''' <summary>
    ''' A page that hosts the given controls and records, while loading, whether validation passed.
    ''' </summary>
    Private Class FormPage
        Inherits System.Web.UI.Page

        ''' <summary>
        ''' The controls to host, added to the page's tree in FrameworkInitialize.
        ''' </summary>
        Private ReadOnly parts As System.Web.UI.Control()
        ''' <summary>
        ''' Set in OnLoad, read by Run after the request completes.
        ''' </summary>
        Public Valid As Boolean

        Public Sub New(parts As System.Web.UI.Control())
            Me.parts = parts
        End Sub

        ''' <summary>
        ''' Adding the controls here, before the lifecycle starts, lets them go through init, load
        ''' and render with the page.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            For Each part As System.Web.UI.Control In parts
                Controls.Add(part)
            Next
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            ' Validate runs every validator on the page; IsValid can only be read after it, so
            ' Valid is copied right after.
            Validate()
            Valid = IsValid
        End Sub

        ''' <summary>The inputs render without a form.</summary>
        Public Overrides Sub VerifyRenderingInServerForm(control As System.Web.UI.Control)
        End Sub
    End Class

    ''' <summary>Runs a page of the given controls; returns its html and whether it was valid.</summary>
    Private Shared Function Run(ByRef html As String, ParamArray parts As System.Web.UI.Control()) As Boolean
        ' The response is written into this writer, so the rendered html can be read after the
        ' request.
        Dim writer As New IO.StringWriter()
        Dim page As New FormPage(parts)
        ' A standalone context with an empty query string; ProcessRequest runs the whole page
        ' lifecycle, including OnLoad and rendering.
        page.ProcessRequest(New System.Web.HttpContext(New System.Web.HttpRequest("form.aspx", "http://127.0.0.1/form.aspx", ""), New System.Web.HttpResponse(writer)))
        html = writer.ToString()
        ' The outcome of the whole page, whereas Accepts reads one container's IsValid.
        Return page.Valid
    End Function

    Private Shared Function Box(id As String, text As String) As System.Web.UI.WebControls.TextBox
        Return New System.Web.UI.WebControls.TextBox() With {.ID = id, .Text = text}
    End Function

    Private Shared Function Container(target As String, rule As Tordevik.Control.Validator.ClientValidator, Optional nullable As Boolean = True) As Tordevik.Control.Validator.ValidatorContainer
        ' ContainerId "summary" ties the container to a ValidatorSummary with ID "summary", as
        ' EmptyAndLength adds; Nullable defaults to True, so an empty value passes.
        Dim result As New Tordevik.Control.Validator.ValidatorContainer() With {.ControlToValidate = target, .Nullable = nullable, .ContainerId = "summary"}
        result.Validators.Add(rule)
        Return result
    End Function

    ''' <summary>Whether a container of the one rule accepts the value.</summary>
    Private Shared Function Accepts(value As String, rule As Tordevik.Control.Validator.ClientValidator, Optional nullable As Boolean = True) As Boolean
        Dim check As Tordevik.Control.Validator.ValidatorContainer = Container("box", rule, nullable)
        ' The html is not needed here, so Nothing is passed for it.
        Run(Nothing, Box("box", value), check)
        Return check.IsValid
    End Function

    <Fact>
    Public Sub EmptyAndLength()
        Dim html As String = Nothing
        ' Two spaces fit UpperBound 5, yet with Nullable False the page is expected to fail, with
        ' the rule's message listed in the summary.
        Dim valid As Boolean = Run(html, Box("name", "  "),
            Container("name", New Tordevik.Control.Validator.InputStringClientValidator() With {.ErrorMessage = "name is required", .UpperBound = 5}, False),
            New Tordevik.Control.Validator.ValidatorSummary() With {.ID = "summary"})
        Assert.False(valid)
        Assert.Contains("<li>name is required</li>", html)
        ' An empty value passes despite LowerBound 1, because the container is nullable by
        ' default.
        Assert.True(Accepts("", New Tordevik.Control.Validator.InputStringClientValidator() With {.LowerBound = 1}))
        Assert.False(Accepts("abcdef", New Tordevik.Control.Validator.InputStringClientValidator() With {.UpperBound = 5}))
        Assert.False(Accepts("ab", New Tordevik.Control.Validator.InputStringClientValidator() With {.LowerBound = 3}))
        Assert.True(Accepts("abc", New Tordevik.Control.Validator.InputStringClientValidator() With {.LowerBound = 3, .UpperBound = 5}))
    End Sub

    <Fact>
    Public Sub PatternsAndNumbers()
        ' "12a" must fail although the pattern is unanchored, so the rule is expected to require
        ' the whole value to match.
        Assert.False(Accepts("12a", New Tordevik.Control.Validator.InputStringClientValidator() With {.Regex = "[0-9]+"}))
        Assert.True(Accepts("12", New Tordevik.Control.Validator.InputStringClientValidator() With {.Regex = "[0-9]+"}))
        Dim email As String = "^[a-zA-Z0-9_\\-]{1,}@[a-zA-Z0-9_\\-]{1,}\\.[a-zA-Z0-9_\\-.]{1,}$"
        Assert.True(Accepts("user@example.com", New Tordevik.Control.Validator.InputStringClientValidator() With {.Regex = email}))
        Assert.False(Accepts("user@example", New Tordevik.Control.Validator.InputStringClientValidator() With {.Regex = email}))
        Assert.True(Accepts("-15", New Tordevik.Control.Validator.InputNumberClientValidator()))
        Assert.False(Accepts("1.5", New Tordevik.Control.Validator.InputNumberClientValidator()))
        ' 99999999999 is larger than Int32.MaxValue (2147483647), and the whole-number rule must
        ' refuse it.
        Assert.False(Accepts("99999999999", New Tordevik.Control.Validator.InputNumberClientValidator()))
        Assert.True(Accepts("1.5", New Tordevik.Control.Validator.InputDecimalClientValidator()))
        ' A trailing dot with no digits after it is refused.
        Assert.False(Accepts("1.", New Tordevik.Control.Validator.InputDecimalClientValidator()))
    End Sub

    <Fact>
    Public Sub Ranges()
        Dim whole As New Tordevik.Control.Validator.NumberRangeClientValidator() With {.MinValue = 0, .MaxValue = 999}
        Assert.True(Accepts("0", whole))
        Assert.False(Accepts("1000", whole))
        ' 9.5 lies within 0 to 999 but is refused for not being a whole number.
        Assert.False(Accepts("9.5", whole))
        Dim fraction As New Tordevik.Control.Validator.DecimalRangeClientValidator() With {.MinValue = 0D, .MaxValue = 100D}
        Assert.True(Accepts("99.5", fraction))
        Assert.False(Accepts("100.5", fraction))
    End Sub

    <Fact>
    Public Sub CompareWithAnotherInput()
        Dim same As Tordevik.Control.Validator.ValidatorContainer = Container("again", New Tordevik.Control.Validator.CompareClientValidator() With {.DestinationId = "password"})
        Dim differs As Tordevik.Control.Validator.ValidatorContainer = Container("other", New Tordevik.Control.Validator.CompareClientValidator() With {.DestinationId = "password"})
        ' One request validates both containers against the same "password" box; "secreT" differs
        ' only in case and is expected to fail.
        Run(Nothing, Box("password", "secret"), Box("again", "secret"), Box("other", "secreT"), same, differs)
        Assert.True(same.IsValid)
        Assert.False(differs.IsValid)
    End Sub

    <Fact>
    Public Sub DropDownNotOnFirstItem()
        ' Index 0, the first item, must be refused; index 1 must be accepted, with Nullable False
        ' for both.
        For Each selected As Integer In {0, 1}
            Dim list As New System.Web.UI.WebControls.DropDownList() With {.ID = "category"}
            list.Items.Add(New System.Web.UI.WebControls.ListItem("choose", "0"))
            list.Items.Add(New System.Web.UI.WebControls.ListItem("news", "5"))
            list.SelectedIndex = selected
            Dim check As Tordevik.Control.Validator.ValidatorContainer = Container("category", New Tordevik.Control.Validator.DropDownListClientValidator(), False)
            Run(Nothing, list, check)
            Assert.Equal(selected = 1, check.IsValid)
        Next
    End Sub

End Class
