Option Strict On
Option Explicit On


Partial Public Class admin
End Class
