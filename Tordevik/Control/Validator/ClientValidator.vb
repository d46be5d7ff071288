Namespace Tordevik.Control.Validator

    ''' <summary>
    ''' One rule of a <see cref="ValidatorContainer"/>: it checks the container's value on the server
    ''' (<see cref="Check"/>) and describes itself to the browser script (<see cref="ClientRule"/>).
    ''' The container shows <see cref="ErrorMessage"/> when the rule fails.
    ''' </summary>
    Public MustInherit Class ClientValidator

        Public Property ErrorMessage As String

        ''' <summary>True when the value, which is not empty, passes the rule.</summary>
        Protected Friend MustOverride Function Check(value As String, container As ValidatorContainer) As Boolean

        ''' <summary>The rule's name and settings for the browser script ("t" names the rule).</summary>
        Protected Friend MustOverride Function ClientRule(container As ValidatorContainer) As Dictionary(Of String, Object)

    End Class

    ''' <summary>The rules of one container, checked in the order they were added.</summary>
    Public Class ClientValidatorCollection
        Inherits System.Collections.ObjectModel.Collection(Of ClientValidator)
    End Class

End Namespace
