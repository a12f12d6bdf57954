' Writes an image to the response: with type=db, the signature stored for the user's school;
' otherwise, the receipt template preview. Each is sent with its own content type.
Imports VelveRia.Classes

Public Class myFinance_Setups_showTemplatePreview
    Inherits System.Web.UI.Page

    Protected form1 As System.Web.UI.HtmlControls.HtmlForm

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim type As String = Request.QueryString("type")
            If type = "db" Then
                Dim Preview As Data.School.FinSignatures = Data.School.FinSignatures.Get(New Utilities.GetUser().SchoolID)
                Response.BinaryWrite(Preview.Signature)
                Response.ContentType = Preview.ContentType
            Else


                Response.BinaryWrite(Utilities.RecieptTemplate.PreviewPic)
                Response.ContentType = Utilities.RecieptTemplate.ContentType
            End If

        Catch

        End Try
    End Sub
End Class
