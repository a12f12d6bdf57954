' Writes a stored signature out as the whole response, using its saved content type. The signature
' is looked up by the ID in the query string within the current user's school; any failure is
' swallowed, which leaves the response empty.
Imports VelveRia.Classes
Imports System.Web.SessionState
Partial Class myAdministrator_Setups_ShowSignature
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim signatureID As String = Request.QueryString("ID")
            Dim schoolID As String = (New Utilities.GetUser).SchoolID
            Dim sign As Data.School.Signatures = Data.School.Signatures.Get(signatureID, schoolID)
            Response.ContentType = sign.ContentType
            Response.BinaryWrite(sign.Signature)
        Catch ex As Exception
        End Try
    End Sub
End Class
