' Takes an optional photo upload for the student whose ID arrives in the query string and keeps
' that ID in a hidden field across postbacks. On submit, the file bytes go to
' PhotoManager.AddStudentPhoto. A refresh header then sends the browser to Add.aspx, or to
' Edit.aspx when "ed" is present.
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Utilities.Photo
Imports System.Web.UI.WebControls



Partial Class myRecords_Students_StdPic
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The query string is read only on first load.
        If Not IsPostBack Then

            Dim studentId As String = Request.QueryString("StudentID")

            If studentId IsNot Nothing OrElse studentId = "" Then
                hdnStudentID.Value = studentId


            End If


        End If
    End Sub

    Protected Sub btnPrev_Click(sender As Object, e As System.EventArgs)
        Response.Redirect("HealthStatus.aspx?StudentID=" & hdnStudentID.Value)
    End Sub

    Protected Sub btnSubmit_Click(sender As Object, e As System.EventArgs)
        ' Stops here if any page validator failed.
        If Not Page.IsValid Then
            Exit Sub
        End If
        If upStdPic.HasFile = True Then

            Try

                PhotoManager.AddStudentPhoto(hdnStudentID.Value, upStdPic.FileBytes)


                Alert.Show("Student Details Successfully Saved")
                Dim ed As String = Request.QueryString("ed")
                If (ed Is Nothing OrElse ed = "") = True Then

                    ' The browser follows this header after one second, once the alert has shown.
                    Response.AddHeader("REFRESH", "1, url='Add.aspx'")

                Else

                    Response.AddHeader("REFRESH", "1, url='Edit.aspx'")

                End If


            Catch
                ' Any exception from saving lands here, and no refresh header is added, so the
                ' user stays on this page.
                Alert.Show("Please ensure the file selected is of the correct format!")
            End Try
        Else
            Alert.Show("Student Details Successfully Saved")
            Dim ed As String = Request.QueryString("ed")
            If (ed Is Nothing OrElse ed = "") = True Then

                Response.AddHeader("REFRESH", "1, url='Add.aspx'")

            Else

                Response.AddHeader("REFRESH", "1, url='Edit.aspx'")

            End If

        End If
    End Sub

    Protected Sub checkFile(ByVal [source] As Object, ByVal args As ServerValidateEventArgs)
        Dim contentLength As Integer = upStdPic.PostedFile.ContentLength

        ' The limit is 4096 * 1024 = 4,194,304 bytes, which is 4 MB.
        If contentLength > 4096 * 1024 Then
            args.IsValid = False
        Else
            args.IsValid = True
        End If
    End Sub

End Class
