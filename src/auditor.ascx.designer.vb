Option Strict On
Option Explicit On


Partial Public Class auditor
End Class
