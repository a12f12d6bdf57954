' Finance user list page whose grid delete handler reads the deleted row's data key as an integer.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Security.Permissions
Imports VelveRia.Classes
Imports VelveRia.Classes.Utilities

Public Class myFinance_Users_View
    Inherits BasePage

    Protected grd As GridView

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs)
        ' Integer.Parse throws if the key isn't a whole number.
        Dim id As Integer = Integer.Parse(grd.DataKeys(e.RowIndex).Value.ToString())
    End Sub
End Class
