Option Strict On
Option Explicit On


Partial Public Class myAdministrator_Setups_Default
End Class
