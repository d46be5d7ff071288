Namespace Manage.UserControls.Widgets.stat
Partial Public Class widget
    
    '''<summary>
    '''LiteralUserCount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LiteralUserCount As Global.System.Web.UI.WebControls.Literal
    
    '''<summary>
    '''LiteralColumnCount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LiteralColumnCount As Global.System.Web.UI.WebControls.Literal
    
    '''<summary>
    '''LiteralSpecialCount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LiteralSpecialCount As Global.System.Web.UI.WebControls.Literal
    
    '''<summary>
    '''LiteralNewsCount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LiteralNewsCount As Global.System.Web.UI.WebControls.Literal
    
    '''<summary>
    '''LiteralCommentCount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LiteralCommentCount As Global.System.Web.UI.WebControls.Literal
End Class
End Namespace
