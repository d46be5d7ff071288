Namespace Tordevik.Control

    ''' <summary>
    ''' A button that, with EnableClientValidate, runs the page's validator containers in the browser
    ''' and stops the postback when one fails. On the server it validates as ASP.NET's button does, so
    ''' its click handler reads Page.IsValid.
    ''' </summary>
    Public Class Button
        Inherits System.Web.UI.WebControls.Button

        Public Property EnableClientValidate As Boolean

        ''' <summary>The validator group the button checks. Every container is in the one default group.</summary>
        Public Property ValidateGroup As String = "default"

        Public Overrides Property OnClientClick As String
            Get
                If EnableClientValidate Then
                    Return "if(typeof(TordevikValidate)=='function'&&!TordevikValidate())return false;" & MyBase.OnClientClick
                End If
                Return MyBase.OnClientClick
            End Get
            Set(value As String)
                MyBase.OnClientClick = value
            End Set
        End Property

    End Class

End Namespace
