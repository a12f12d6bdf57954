Option Strict On
Option Explicit On


Partial Class myAdministrator_Users_ManAccounts_Students
End Class
