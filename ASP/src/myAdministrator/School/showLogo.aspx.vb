Imports System.Data.SqlClient
Imports VelveRia.Classes.Utilities

Partial Class myAdministrator_School_showLogo
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim objU As New ConnString

        Dim cnL As New SqlConnection(objU.ConnectString)
        Dim schID As String = (New GetUser).SchoolID
        ' Filtered by the current user's SchoolID, so only that school's logo is returned. No
        ' matching row leaves the response empty.
        Dim cmdL As New SqlCommand("Select ContentType, Logo FROM [velveRia].[School] WHERE SchoolID = @SchoolID", cnL)
        cmdL.Parameters.AddWithValue("@SchoolID", schID)


        Try
            cnL.Open()

            Dim dr As SqlDataReader = cmdL.ExecuteReader()

            If dr.Read() Then

                Response.ContentType = dr("ContentType").ToString()
                Response.BinaryWrite(DirectCast(dr("Logo"), Byte()))

                dr.Close()
            End If

        Catch

        Finally
            cnL.Close()
        End Try
    End Sub
End Class
