' Streams a student's stored image to the browser, finding the student by the ID query value
' together with the current user's school ID.
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data
Imports System.Web

Public Class myCashier_showPic
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected form1 As System.Web.UI.HtmlControls.HtmlForm

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
        ' Any exception during the lookup or the write is swallowed, so the client never gets an
        ' error page.
        Try
            Dim ID As String = Request.QueryString("ID")
            Dim gU As New GetUser()
            Dim schoolID As String = gU.SchoolID

            Dim STD As VelveRia.Classes.Data.School.Students = VelveRia.Classes.Data.School.Students.Get(ID, schoolID)

            Response.ContentType = STD.ContentType
            Response.BinaryWrite(STD.Image)
        Catch
        End Try
    End Sub

End Class
