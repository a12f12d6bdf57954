' Teacher classes landing page whose load handler does nothing.
Imports VelveRia.Classes.Utilities

Public Class myTeacher_Classes_Default
    Inherits BasePage
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class
