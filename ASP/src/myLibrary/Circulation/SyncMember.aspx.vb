' Starts a sync of student library members through Library.SyncLibMembers when the students button
' is clicked.
Imports VelveRia.Classes

Partial Class myLibrary_Circulation_SyncMember
    Inherits Utilities.BasePage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Protected Sub btnSyncStudents_Click(sender As Object, e As EventArgs)
        Dim message As String = "In Progress"
        ' The constructor receives an initial In Progress status text.
        Dim [lib] As New Library.SyncLibMembers(message)
        [lib].studentAsync()
    End Sub

    Protected Sub btnSyncLecturers_Click(sender As Object, e As EventArgs)

    End Sub
End Class
