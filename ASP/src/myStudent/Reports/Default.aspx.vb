' Page built on BasePage whose empty load handler adds no logic of its own.
Imports System.Web.UI
Imports System.Web.Profile
Imports VelveRia.Classes.Utilities

Public Class myStudent_Reports_Default
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
End Class
