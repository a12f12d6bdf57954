' Code-behind for a page whose load handler does nothing.
Imports VelveRia.Classes.Utilities

Partial Public Class myAdministrator_Tools_Imports_Default
    Inherits BasePage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
