Option Strict On
Option Explicit On


Partial Public Class comment
End Class
