Namespace Manage.ReleaseAdvanceSettings
Partial Public Class list

    '''<summary>
    '''columnrepeater control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents columnrepeater As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''hiddenIds control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hiddenIds As Global.System.Web.UI.HtmlControls.HtmlInputHidden

End Class
End Namespace
