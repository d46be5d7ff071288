Namespace Manage.ReleaseAdvanceSettings
Partial Public Class settings
    
    '''<summary>
    '''LiteralColumnName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LiteralColumnName As Global.System.Web.UI.WebControls.Literal
    
    '''<summary>
    '''ButtonSubmit control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ButtonSubmit As Global.Tordevik.Control.Button
    
    '''<summary>
    '''ButtonCancel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ButtonCancel As Global.Tordevik.Control.Button
    Protected WithEvents CheckBoxReleaseColumnPage As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents CheckBoxReleaseSpecialPage As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents HiddenFieldRelationColumns As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents HiddenFieldRelationSpecial As Global.System.Web.UI.WebControls.HiddenField
End Class
End Namespace
