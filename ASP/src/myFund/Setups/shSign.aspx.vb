' Streams an image. With type=db it sends the stored signature of the current user's school.
' Otherwise it sends the preview picture held by Utilities.RecieptTemplate, each with its matching
' content type.
Imports VelveRia.Classes

Partial Public Class myFund_Setups_shSign
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim type As String = Request.QueryString("type")
            ' A missing or different type value takes the preview branch.
            If type = "db" Then
                Dim s As VelveRia.Classes.Data.School.FundSign = VelveRia.Classes.Data.School.FundSign.Get((New VelveRia.Classes.Utilities.GetUser()).SchoolID)
                Response.BinaryWrite(s.Signature)
                Response.ContentType = s.ContentType
            Else
                Response.BinaryWrite(Utilities.RecieptTemplate.PreviewPic)
                Response.ContentType = Utilities.RecieptTemplate.ContentType
            End If
        Catch
        End Try

    End Sub

End Class
