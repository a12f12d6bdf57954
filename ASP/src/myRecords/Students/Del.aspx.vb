Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data.School

Partial Public Class myRecords_Students_Del
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Protected Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim stdID As String = txtStudentID.Text
        Dim schoolID As String = New GetUser().SchoolID
        Try
            'try to get the student
            Dim std As Students = Students.Get(stdID, schoolID)
            'Try get and delete GuarDian
            Try
                Dim g As Guardian = Guardian.Get(std.StudentID, schoolID)
                g.Delete()

            Catch
            End Try
            'Try get and delete EmergencyContact
            Try
                Dim e1 As EmergencyContact = EmergencyContact.Get(std.StudentID, schoolID)
                e1.Delete()
            Catch
            End Try
            'finally, try to delete the student
            Try
                std.Delete()
                txtStudentID.Text = ""
                Alert.Show("Record Successfully Deleted!")
            Catch
                Alert.Show("Student has some Sensitive Data, Record cannot be Deleted!")
            End Try
        Catch ex As Exception
            pnlError.Visible = True
            lblError.Text = "StudentID could Not be found, please enter StudentID or Search for it"


        End Try
    End Sub

End Class
