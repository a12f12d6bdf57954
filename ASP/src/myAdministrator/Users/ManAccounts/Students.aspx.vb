Imports VelveRia.Classes.Data
Imports VelveRia.Classes.Utilities


Partial Public Class myAdministrator_Users_ManAccounts_Students
    Inherits BasePage


    ''' <summary>
    ''' Nothing to load: the page's content area holds no controls.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class
