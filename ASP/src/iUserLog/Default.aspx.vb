' Sends an authenticated user to their profile's link path under the application root and anyone
' else to iLogin.aspx; a missing profile goes to iUsers/unknown.aspx with the profile ID.
Imports VelveRia.Classes
Imports System.Web.SessionState

Partial Class iUserLog_Default
    Inherits System.Web.UI.Page
    Implements IRequiresSessionState


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not HttpContext.Current.User.Identity.IsAuthenticated Then
            Response.Redirect("iLogin.aspx")
        Else
            Dim userObj = Data.School.Users.Get(New Utilities.GetUser().GetCurrent)
            Try
                Dim prof = Data.School.Profiles.Get(userObj.ProfileID)
                Response.Redirect(getPath(prof))
            Catch ex As Exception
                If ex.Message.Contains("Could not get Profile") Then
                    Response.Redirect("iUsers/unknown.aspx?PID=" & userObj.ProfileID)
                Else
                    ' Response.Redirect ends the request by raising ThreadAbortException, which
                    ' lands here; hdnPath already holds the path from getPath, so the same target
                    ' is used.
                    Response.Redirect(hdnPath.Value)
                End If
            End Try
        End If
    End Sub


    Private Function getPath(ByVal obj As VelveRia.Classes.Data.School.Profiles) As String
        Dim path = "~/" & obj.LinkPath
        hdnPath.Value = path
        Return path
    End Function
End Class
