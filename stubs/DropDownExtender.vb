' Stands in for AjaxControlToolkit.DropDownExtender (from the outside AJAX Control Toolkit), which no
' package registry serves: only the members the site's pages use, written from those pages.

Namespace AjaxControlToolkit

    ''' <summary>
    ''' Makes the control TargetControlID open the panel DropDownControlID (both IDs in the
    ''' extender's naming container, such as a grid row) below itself when clicked; a click anywhere
    ''' else closes it.
    ''' </summary>
    Public Class DropDownExtender
        Inherits System.Web.UI.Control

        Public Property TargetControlID As String
        Public Property DropDownControlID As String

        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            Dim target As System.Web.UI.Control = NamingContainer.FindControl(TargetControlID)
            Dim panel As System.Web.UI.Control = NamingContainer.FindControl(DropDownControlID)
            If target Is Nothing OrElse panel Is Nothing Then Return
            Page.ClientScript.RegisterClientScriptBlock(GetType(DropDownExtender), "script", Script, True)
            Page.ClientScript.RegisterStartupScript(GetType(DropDownExtender), ClientID,
                "TordevikDropDown('" & target.ClientID & "','" & panel.ClientID & "');", True)
        End Sub

        Private Const Script As String = "
function TordevikDropDown(targetId, panelId) {
    var target = document.getElementById(targetId), panel = document.getElementById(panelId);
    if (!target || !panel) return;
    target.style.cursor = 'pointer';
    target.addEventListener('click', function (e) {
        var box = target.getBoundingClientRect();
        panel.style.position = 'absolute';
        panel.style.left = (box.left + window.pageXOffset) + 'px';
        panel.style.top = (box.bottom + window.pageYOffset) + 'px';
        panel.style.display = 'block';
        panel.style.visibility = 'visible';
        e.stopPropagation();
    });
    document.addEventListener('click', function () { panel.style.display = 'none'; panel.style.visibility = 'hidden'; });
}
"

    End Class

End Namespace
