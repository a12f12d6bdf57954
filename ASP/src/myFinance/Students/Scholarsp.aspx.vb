' Assigns a scholarship to a student. A lookup by student ID shows the name and preselects the
' stored scholarship. Saving writes the chosen scholarship to the student's class record for the
' current term and to the student record. An empty selection is stored as `Nothing`, which clears
' the scholarship.
Imports VelveRia.Classes
Imports VelveRia.Classes.Utilities

Partial Class myFinance_Students_Scholarsp
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombo()
            txtStudentID.Focus()
        End If
    End Sub

    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The length check is made on the untrimmed text, so input of only spaces passes and is
        ' searched as an empty ID.
        If (txtStudentID.Text.Length > 0) Then
            find(txtStudentID.Text.Trim)
        End If
    End Sub

    Private Sub find(ByVal studentID As String)
        ' Resets the name and hides any earlier error before the new lookup.
        clear()
        Try
            Dim schoolID As String = (New Utilities.GetUser).SchoolID
            stdPic.StudentID = studentID
            Dim stdInfo As VelveRia.Classes.Data.School.Students = VelveRia.Classes.Data.School.Students.Get(studentID, schoolID)
            pnlDisplay.Visible = True
            txtName.Text = stdInfo.Surname & ", " & stdInfo.FirstName & " " & stdInfo.OtherName
            ' Guarded because setting `SelectedValue` to a value the list lacks would throw.
            If dopScho.Items.FindByValue(stdInfo.ScholarshipID) IsNot Nothing Then
                dopScho.SelectedValue = stdInfo.ScholarshipID
            Else
                dopScho.ClearSelection()
            End If
        Catch
            ' Any failure in the lookup lands here and shows the not-found message. A stored
            ' scholarship ID missing from the dropdown only clears the selection.
            pnlError.Visible = True
            lblError.Text = "StudentID could not be found"
        End Try
    End Sub

    Private Sub clear()
        txtName.Text = ""
        pnlError.Visible = False
    End Sub
    Private Sub loadCombo()
        ' Lists only the scholarships of the current user's school.
        dopScho.DataSource = (New VelveRiaDataSetTableAdapters.ScholarshipsTableAdapter).GetData((New Utilities.GetUser).SchoolID)
        dopScho.DataBind()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim schoolID As String = (New Utilities.GetUser).SchoolID
        Dim studentID As String = txtStudentID.Text.Trim
        Dim termID As String = (New Utilities.Services.DataUtil).currentTermID
        ' The class record is updated first and the student record second. If either step throws,
        ' the catch tries the student record again on its own. The failure alert appears, and the
        ' success alert is skipped, only when that retry also fails.
        Try
            Dim scholarID As String = dopScho.SelectedValue
            Dim stdClasses As VelveRia.Classes.Data.School.StudentClasses = VelveRia.Classes.Data.School.StudentClasses.Get(studentID, schoolID, termID)
            ' An empty value means no scholarship was chosen, so the stored ID is cleared.
            If scholarID <> "" Then
                stdClasses.ScholarshipID = scholarID
            Else
                stdClasses.ScholarshipID = Nothing
            End If
            stdClasses.Update()
            updateScholarship(studentID, scholarID)
        Catch
            Try
                updateScholarship(studentID, dopScho.SelectedValue)
            Catch
                Alert.Show("Scholarship could not be saved.")
                Return
            End Try
        End Try
        Alert.Show("Saved Successfully!")
    End Sub
    ''' <summary>
    ''' Uses the same empty-to-`Nothing` rule as the class-record update so both records agree.
    ''' </summary>
    Sub updateScholarship(ByVal studentID As String, ByVal scholarID As String)
        Dim schoolID As String = (New Utilities.GetUser).SchoolID
        Dim stdInfo As VelveRia.Classes.Data.School.Students = VelveRia.Classes.Data.School.Students.Get(studentID, schoolID)
        If scholarID <> "" Then
            stdInfo.ScholarshipID = scholarID
        Else
            stdInfo.ScholarshipID = Nothing
        End If
        stdInfo.Update()
    End Sub
End Class
