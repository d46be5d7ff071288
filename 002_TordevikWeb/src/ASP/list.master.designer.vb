Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Partial Public Class admin_list

    '''<summary>
    '''searchPanel1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents searchPanel1 As Global.Tordevik.Control.LabelPanel
End Class
End Namespace
