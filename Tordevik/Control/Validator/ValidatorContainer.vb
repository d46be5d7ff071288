' Validates one input with the same rules on the server and in the browser. On the server,
' EvaluateIsValid reads the input's value, settles the empty case from Nullable, then runs the
' rules in order and keeps the first failure's message in ErrorMessage. OnPreRender turns the
' container's settings, each rule's client description and any server error into one JSON object.
' That object is handed to TordevikAdd in a shared script registered once per page.
' TordevikValidate then checks every registered container and fills each summary element by its
' ID.
Namespace Tordevik.Control.Validator

    ''' <summary>
    ''' The checks of one input (ControlToValidate, by ID): empty is accepted when Nullable, otherwise
    ''' it fails with NullMessage (or the first rule's message); a value that is not empty must pass
    ''' each of <see cref="Validators"/> in turn. The container is an ASP.NET validator, so the checks
    ''' run on the server with the page's other validators and Page.IsValid tells their outcome; the
    ''' same checks run in the browser on leaving the input and when a button with
    ''' EnableClientValidate is clicked. Messages go to the input's tip element (its ID followed by
    ''' "Tip", which shows Description until a check runs) and to the
    ''' <see cref="ValidatorSummary"/> whose ID is ContainerId.
    ''' </summary>
    <ParseChildren(True), PersistChildren(False)>
    Public Class ValidatorContainer
        Inherits WebControls.BaseValidator

        Public Sub New()
            ' Turns off BaseValidator's built-in browser checks; the browser checks come only from
            ' the script this control registers.
            EnableClientScript = False
        End Sub

        ''' <summary>
        ''' With ParseChildren(True), the rules are written as inner elements of the container's
        ''' markup and run in the order listed, on the server and in the browser alike.
        ''' </summary>
        <PersistenceMode(PersistenceMode.InnerProperty)>
        Public ReadOnly Property Validators As New ClientValidatorCollection()
        Public Property ContainerId As String
        ''' <summary>
        ''' True by default: an empty or whitespace-only value passes without any rule running.
        ''' </summary>
        Public Property Nullable As Boolean = True
        Public Property NullMessage As String
        Public Property Description As String
        Public Property SuccessMessage As String

        Private ReadOnly Property EmptyMessage As String
            Get
                ' Example: NullMessage "" with a first rule whose message is "Required" gives
                ' "Required". With no rules, NullMessage is returned as it stands, even when
                ' empty.
                If NullMessage <> "" OrElse Validators.Count = 0 Then Return NullMessage
                Return Validators(0).ErrorMessage
            End Get
        End Property

        Friend Function FindPeer(id As String) As System.Web.UI.Control
            ' Looks up within the same naming container, so IDs are the server IDs written in
            ' markup. An empty or Nothing id yields Nothing without a lookup.
            Return If(String.IsNullOrEmpty(id), Nothing, NamingContainer.FindControl(id))
        End Function

        Friend Function ValueOf(id As String) As String
            ' GetControlValidationValue gives Nothing when there is no value; mapping that to ""
            ' keeps the Trim below from failing.
            Return If(GetControlValidationValue(id), "")
        End Function

        Protected Overrides Function EvaluateIsValid() As Boolean
            Dim value As String = ValueOf(ControlToValidate)
            ' A whitespace-only value counts as empty, matching the browser check, which strips
            ' all whitespace before testing.
            If value.Trim() = "" Then
                If Not Nullable Then ErrorMessage = EmptyMessage
                Return Nullable
            End If
            ' The first failing rule ends the loop, so later rules are not checked. Me is passed
            ' so a rule can reach peer inputs through FindPeer and ValueOf.
            For Each rule As ClientValidator In Validators
                If Not rule.Check(value, Me) Then
                    ErrorMessage = rule.ErrorMessage
                    Return False
                End If
            Next
            Return True
        End Function

        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            ' When the tip or summary is not a server control, its raw ID is sent, so the script
            ' can still find a plain HTML element with that ID.
            Dim tip As System.Web.UI.Control = FindPeer(ControlToValidate & "Tip")
            Dim summary As System.Web.UI.Control = FindPeer(ContainerId)
            ' ControlToValidate must name a control in the naming container, since its ClientID is
            ' read here. "err" is Nothing unless server validation ran and failed; otherwise the
            ' browser shows that message on load.
            Dim data As New Dictionary(Of String, Object) From {
                {"id", FindPeer(ControlToValidate).ClientID},
                {"tip", If(tip Is Nothing, ControlToValidate & "Tip", tip.ClientID)},
                {"sum", If(summary Is Nothing, ContainerId, summary.ClientID)},
                {"nul", Nullable}, {"nm", If(EmptyMessage, "")}, {"d", Description}, {"ok", SuccessMessage},
                {"err", If(IsValid, Nothing, ErrorMessage)},
                {"r", Validators.Select(Function(rule) RuleWithMessage(rule)).ToList()}}
            ' One type and the key "script" write the shared block once per page; each startup
            ' call is keyed by ClientID. Script blocks come before startup scripts, so TordevikAdd
            ' exists when it is called.
            Page.ClientScript.RegisterClientScriptBlock(GetType(ValidatorContainer), "script", Script, True)
            Page.ClientScript.RegisterStartupScript(GetType(ValidatorContainer), ClientID,
                "TordevikAdd(" & New System.Web.Script.Serialization.JavaScriptSerializer().Serialize(data) & ");", True)
        End Sub

        Private Function RuleWithMessage(rule As ClientValidator) As Dictionary(Of String, Object)
            Dim data As Dictionary(Of String, Object) = rule.ClientRule(Me)
            ' "m" is the text TordevikCheck returns when this rule fails; ClientRule supplies the
            ' other keys the script reads, such as the type "t".
            data("m") = rule.ErrorMessage
            Return data
        End Function

        ''' <summary>The container's output is its script; messages show in the tip and the summary.</summary>
        Protected Overrides Sub Render(writer As HtmlTextWriter)
        End Sub

        ''' <summary>
        ''' Rules of an unknown type pass in the browser, as do compare rules whose target element
        ''' is missing and custom rules without a function. Ajax rules post synchronously and pass
        ''' on any error. TordevikValidate returns false when any container fails.
        ''' </summary>
        Private Const Script As String = "
var TordevikValidators = [];
function TordevikAdd(c) {
    TordevikValidators.push(c);
    var input = document.getElementById(c.id), tip = document.getElementById(c.tip);
    if (input) input.addEventListener('blur', function () { TordevikShow(c, TordevikCheck(c)); });
    if (tip && c.d) { tip.className = 'msgNormal'; tip.textContent = c.d; }
    c.html = tip ? tip.innerHTML : '';
    if (c.err != null) TordevikShow(c, c.err);
}
function TordevikShow(c, message) {
    var tip = document.getElementById(c.tip);
    if (!tip) return;
    if (message != null) { tip.className = 'msgError'; tip.textContent = message; }
    else if (c.ok) { tip.className = 'msgOK'; tip.textContent = c.ok; }
    else { tip.className = 'msgNormal'; tip.innerHTML = c.html; }
}
function TordevikCheck(c) {
    var input = document.getElementById(c.id);
    if (!input) return null;
    var value = input.value;
    if (!value.replace(/\s/g, '')) return c.nul ? null : c.nm;
    for (var i = 0; i < c.r.length; i++) if (!TordevikRule(c.r[i], value, input)) return c.r[i].m || '';
    return null;
}
function TordevikRule(r, value, input) {
    var decimal = /^-?\d+(\.\d+)?$/, f;
    switch (r.t) {
        case 'string': return value.length >= r.lo && value.length <= r.up && (!r.re || new RegExp('^(?:' + r.re + ')$').test(value));
        case 'number': return /^-?\d+$/.test(value) && Math.abs(value) <= 2147483647;
        case 'decimal': return decimal.test(value);
        case 'range': return (r.whole ? /^-?\d+$/ : decimal).test(value) && +value >= r.min && +value <= r.max;
        case 'compare': f = document.getElementById(r.dest); return !f || value == f.value;
        case 'dropdown': return input.selectedIndex > 0;
        case 'custom': f = window[r.fn]; return typeof f != 'function' || f(value) !== false;
        case 'ajax': return TordevikAjax(r);
    }
    return true;
}
function TordevikAjax(r) {
    var before = window[r.before], data = typeof before == 'function' ? before() : false;
    if (!r.url || data === false) return true;
    try {
        var x = new XMLHttpRequest();
        x.open('POST', r.url, false);
        x.setRequestHeader('Content-Type', 'application/json; charset=utf-8');
        x.send(typeof data == 'string' ? data : JSON.stringify(data));
        var answer = JSON.parse(x.responseText), ok = (answer && answer.d !== undefined ? answer.d : answer) === true;
    } catch (e) { return true; }
    var cb = window[r.cb], verdict = typeof cb == 'function' ? cb(ok) : undefined;
    return typeof verdict == 'boolean' ? verdict : ok;
}
function TordevikValidate() {
    var valid = true, summaries = {};
    for (var i = 0; i < TordevikValidators.length; i++) {
        var c = TordevikValidators[i], message = TordevikCheck(c);
        TordevikShow(c, message);
        summaries[c.sum] = summaries[c.sum] || [];
        if (message != null) { valid = false; summaries[c.sum].push(message); }
    }
    for (var id in summaries) {
        var box = document.getElementById(id);
        if (!box) continue;
        box.innerHTML = '<ul></ul>';
        box.style.display = summaries[id].length ? '' : 'none';
        for (var j = 0; j < summaries[id].length; j++) box.firstChild.appendChild(document.createElement('li')).textContent = summaries[id][j];
    }
    return valid;
}
"

    End Class

End Namespace
