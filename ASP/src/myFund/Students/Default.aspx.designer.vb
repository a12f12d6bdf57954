Option Strict On
Option Explicit On


Partial Public Class myFund_Students_Default
End Class
