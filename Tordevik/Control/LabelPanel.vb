Namespace Tordevik.Control

    ''' <summary>A panel, the type of the list master's search panel field (ASP.admin_list).</summary>
    Public Class LabelPanel
        Inherits System.Web.UI.WebControls.Panel
    End Class

End Namespace
