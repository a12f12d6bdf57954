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
            ' The three deletes share one transaction, so a student that cannot be deleted keeps its guardian and emergency contact.
            Dim cn As New SqlClient.SqlConnection(New ConnString().ConnectString)
            cn.Open()
            Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction()
            'Try get and delete GuarDian
            Try
                Dim g As Guardian = Guardian.Get(std.StudentID, schoolID)
                g.Delete(tr)

            Catch
            End Try
            'Try get and delete EmergencyContact
            Try
                Dim e1 As EmergencyContact = EmergencyContact.Get(std.StudentID, schoolID)
                e1.Delete(tr)
            Catch
            End Try
            'finally, try to delete the student
            Try
                std.Delete(tr)
                tr.Commit()
                txtStudentID.Text = ""
                Alert.Show("Record Successfully Deleted!")
            Catch
                tr.Rollback()
                Alert.Show("Student has some Sensitive Data, Record cannot be Deleted!")
            End Try
            cn.Close()
        Catch ex As Exception
            pnlError.Visible = True
            lblError.Text = "StudentID could Not be found, please enter StudentID or Search for it"


        End Try
    End Sub

End Class
