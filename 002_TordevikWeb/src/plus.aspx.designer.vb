Option Strict On
Option Explicit On


Partial Public Class plus
End Class
