Option Strict On
Option Explicit On


Partial Public Class costumer
End Class
