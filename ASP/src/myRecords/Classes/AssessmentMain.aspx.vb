' ASP.NET page class built on BasePage, with an empty Page_Load handler.
Imports VelveRia.Classes.Utilities

Public Class myRecords_Classes_AssessmentMain
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class
