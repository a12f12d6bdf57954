' Web page code-behind that takes all its behaviour from BasePage and leaves its load handler
' empty.
Imports System.Web.UI

Public Class myRecords_GenExams_Default
    Inherits VelveRia.Classes.Utilities.BasePage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


End Class
