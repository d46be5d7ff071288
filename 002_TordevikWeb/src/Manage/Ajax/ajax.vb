' The admin's Ajax pages (~/admin/Ajax/*.aspx). Their callers, requests and answers are all in the pages'
' missing script and markup, so nothing here says what they answer: they are served, and answer nothing.
Namespace Manage.Ajax
    Public Class checkfiletype
        Inherits Base
    End Class

    Public Class filename
        Inherits Base
    End Class
End Namespace

Namespace Manage.Column
    Public Class module_ajax
        Inherits Base
    End Class
End Namespace

Namespace Manage.Special
    Public Class naviposition_ajax
        Inherits Base
    End Class
End Namespace
