Option Strict On
Option Explicit On


Partial Public Class login
End Class
