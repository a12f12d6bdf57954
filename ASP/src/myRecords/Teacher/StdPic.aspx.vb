' Collects a staff photo for the teacher named by the TeacherID query value, which first load
' copies into a hidden field. Prev returns to Emergency.aspx with that ID. Submit saves any
' uploaded bytes through PhotoManager, then sends the browser to Add.aspx after one second.
Imports VelveRia.Classes.Utilities.Photo
Imports VelveRia.Classes.Utilities

Partial Class myRecords_Teacher_StdPic
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not IsPostBack Then

            Dim staffId As String = Me.Request.QueryString("TeacherID")

            If Not String.IsNullOrEmpty(staffId) Then

                ' Only an absent or empty query value leaves the hidden field unset, so postbacks
                ' read the ID from here.
                Me.hdnStudentID.Value = staffId

            End If
        End If
    End Sub

    Protected Sub btnPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Redirect with the value of the StudentID Hiddenfield
        Response.Redirect("Emergency.aspx?TeacherID=" & hdnStudentID.Value)
    End Sub

    Protected Sub btnSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs)


        If upStdPic.HasFile Then
            'Check the file selected and store it as the teacher's photo
            Try

                ' Any exception from saving lands in the Catch, which shows the format message and
                ' adds no refresh header.
                PhotoManager.AddTeacherPhoto(Me.hdnStudentID.Value, Me.upStdPic.FileBytes)

                Alert.Show("Staff Details Successfully Saved")
                Response.AddHeader("REFRESH", "1, url='Add.aspx'")

            Catch

                Alert.Show("Please ensure the file selected is of the correct format!")

            End Try
        Else

            ' With no file chosen, nothing is stored, yet the same success message and refresh are
            ' sent.
            Alert.Show("Staff Details Successfully Saved")
            Response.AddHeader("REFRESH", "1, url='Add.aspx'")

        End If

    End Sub
End Class
