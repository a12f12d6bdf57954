' Writes a receipt template preview image as the response, picked by query string. With source
' "db" it loads the template by ID; otherwise it uses the one held in Utilities.RecieptTemplate.
' Type "Main" selects the main preview, any other type the itemized one. Any exception is
' swallowed silently.
Imports Microsoft.VisualBasic
Imports System
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebParts
Imports System.Web.UI.HtmlControls
Imports VelveRia.Classes


Partial Class iAdmin_Receipts_showTemplatePreview
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Try


            ' A missing key yields Nothing, which fails the equality tests below and falls through
            ' to the Else branches.
            Dim source As String = Request.QueryString("source")
            Dim ID As String = Request.QueryString("ID")
            Dim type As String = Request.QueryString("type")

            ' The match is exact, so a missing source or any other value reads the Utilities
            ' template.
            If source = "db" Then
                Dim r As VelveRia.Classes.Data.School.RecieptTemplates

                r = VelveRia.Classes.Data.School.RecieptTemplates.Get(ID)

                ' The comparison is case-sensitive, so "main" gets the itemized image.
                If type = "Main" Then
                    Response.BinaryWrite(r.PreviewPic)
                    Response.ContentType = r.ContentType

                Else
                    Response.BinaryWrite(r.ItemizePreviewdPic)
                    Response.ContentType = r.ItemizedContentType

                End If
            Else
                If type = "Main" Then
                    Response.BinaryWrite(Utilities.RecieptTemplate.PreviewPic)
                    Response.ContentType = Utilities.RecieptTemplate.ContentType

                Else
                    Response.BinaryWrite(Utilities.RecieptTemplate.ItemizePreviewdPic)
                    Response.ContentType = Utilities.RecieptTemplate.ItemizedContentType

                End If
            End If


        Catch
        End Try
    End Sub
End Class
