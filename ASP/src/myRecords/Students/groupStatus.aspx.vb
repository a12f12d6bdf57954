' Code-behind for a page that assigns one status to every current student in a chosen group at
' once. The group type decides what the group list holds: fixed genders or rows from a setup
' table. On submit, getGroupstudents turns the same type and group value into a query over
' CurrentStudents for the user's school. Each returned student gets a new StudentStatuses record
' with a generated ID, the chosen status, an effective date, an optional expiry date, notes and
' the school's current term. Insert failures are counted per student, and only a fully successful
' run reloads the page.
Imports VelveRia.Classes
Imports System.Web.UI.WebControls

Public Class myRecords_Students_groupStatus
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnID As HiddenField
    Protected lblError As Label
    Protected pnlError As Panel
    Protected lblPSchInfo As Label
    Protected Label3 As Label
    Protected dopGroupType As DropDownList
    Protected RequiredFieldValidator2 As RequiredFieldValidator
    Protected Label5 As Label
    Protected dopGroup As DropDownList
    Protected RequiredFieldValidator3 As RequiredFieldValidator
    Protected pnlDisplay As Panel
    Protected lblAInfo As Label
    Protected lblDorm As Label
    Protected dopStatus As DropDownList
    Protected reqStatus As RequiredFieldValidator
    Protected bdpEffectiveDate As BasicFrame.WebControls.BasicDatePicker
    Protected reqDFrom As RequiredFieldValidator
    Protected bdpExpiry As BasicFrame.WebControls.BasicDatePicker
    Protected txtNotes As TextBox
    Protected btnSubmit As Button
    Protected Panel1 As Panel

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombo()
        End If
    End Sub
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function
    Private Sub loadCombo()
        ' Status options load once on first request and keep their selection across postbacks.
        Dim r As String = "select StatusID,StatusName from velveria.StudentStatusSetup where SchoolID = '" & SqlText(New Utilities.GetUser().SchoolID) & "'"
        Dim ct As New Utilities.Utils
        ct.PopulateCombos(dopStatus, r)
    End Sub
    ''' <summary>
    ''' Returns a single StudentID column. The group value compared is dopGroup.SelectedValue, which
    ''' dopGroupType_SelectedIndexChanged fills with Male or Female for Gender and with IDs for
    ''' every other type.
    ''' </summary>
    Private Function getGroupstudents() As DataTable
        Dim obj As New Utilities.Services.DataUtil
        Dim sql As String = ""
        Select Case dopGroupType.SelectedValue
            Case "Gender"
                sql = "select StudentID from velveria.CurrentStudents where Gender='" & SqlText(dopGroup.SelectedValue) & "' and SchoolID = '" & SqlText(New Utilities.GetUser().SchoolID) & "'"
            Case "Level"
                sql = "select StudentID from velveria.CurrentStudents where CategoryID='" & SqlText(dopGroup.SelectedValue) & "' and SchoolID = '" & SqlText(New Utilities.GetUser().SchoolID) & "'"
            Case "House"
                sql = "select StudentID from velveria.CurrentStudents where HouseID='" & SqlText(dopGroup.SelectedValue) & "' and SchoolID = '" & SqlText(New Utilities.GetUser().SchoolID) & "'"
            Case "Dormitory"
                sql = "select StudentID from velveria.CurrentStudents where DormID='" & SqlText(dopGroup.SelectedValue) & "' and SchoolID = '" & SqlText(New Utilities.GetUser().SchoolID) & "'"
            Case "Program"
                sql = "select StudentID from velveria.CurrentStudents where ProgramID='" & SqlText(dopGroup.SelectedValue) & "' and SchoolID = '" & SqlText(New Utilities.GetUser().SchoolID) & "'"
            Case "Class"
                sql = "select StudentID from velveria.CurrentStudents where ClassID='" & SqlText(dopGroup.SelectedValue) & "' and SchoolID = '" & SqlText(New Utilities.GetUser().SchoolID) & "'"
        End Select
        Return obj.fetchData(sql, True)
    End Function
    Protected Sub dopGroupType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' The group list is rebuilt on every type change, so a value from the previous type cannot
        ' be submitted.
        dopGroup.Items.Clear()
        Dim strSQL As String = ""
        Select Case dopGroupType.SelectedValue
            ' Gender uses fixed items whose text and value are the same. Exit Sub skips
            ' PopulateCombos, which would otherwise run with an empty query.
            Case "Gender"
                dopGroup.Items.Add("Male")
                dopGroup.Items.Add("Female")
                Exit Sub
            Case "Level"
                dopGroup.DataValueField = "CategoryID"
                dopGroup.DataTextField = "Description"
                strSQL = "Select CategoryID, Description from velveRia.ClassCategory Where SchoolID = '" & SqlText(New Utilities.GetUser().SchoolID) & "'"
            ' House and Dormitory share one source: DormID values from the Dormitory table.
            Case "House", "Dormitory"
                dopGroup.DataValueField = "DormID"
                dopGroup.DataTextField = "Dormitory"
                strSQL = "Select DormID, Dormitory from velveRia.Dormitory where SchoolID = '" & SqlText(New Utilities.GetUser().SchoolID) & "'"
            Case "Program"
                dopGroup.DataValueField = "ProgramID"
                dopGroup.DataTextField = "ProgramName"
                ' The display text joins name and code, e.g. name Science with code SC shows as
                ' Science [SC], while the value stays ProgramID.
                strSQL = "Select ProgramName + ' [' + ProgramCode + ']' As ProgramName, ProgramID from velveRia.EduPrograms Where SchoolID = '" & SqlText(New Utilities.GetUser().SchoolID) & "'"
            Case "Class"
                dopGroup.DataValueField = "ClassID"
                dopGroup.DataTextField = "ClassName"
                strSQL = "Select ClassID, ClassName from velveRia.Classes Where SchoolID = '" & SqlText(New Utilities.GetUser().SchoolID) & "'"
            Case Else
                ' An unlisted type leaves the group list empty, so submit stops at its empty-group
                ' check.
                Exit Sub
        End Select
        Dim lst As New Utilities.Utils
        lst.PopulateCombos(dopGroup, strSQL)

    End Sub
    Protected Sub btnSubmit_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Without a chosen group, no query is built and nothing is saved.
        If String.IsNullOrEmpty(dopGroup.SelectedValue) Then Exit Sub
        Dim dt As DataTable = getGroupstudents()
        If dt.Rows.Count > 0 Then
            Try
                ' One object is reused for every student, and each field is reassigned on each
                ' pass except Expiry. Expiry is set only when an expiry date is chosen, so it
                ' holds the same value for every student.
                Dim stat As New Data.School.StudentStatuses
                ' One generator serves the whole loop, and getID is called once per student so
                ' each record gets its own StdStatusID.
                Dim g As New Utilities.GenerateID("SST", "", "StudentStatuses", "StdStatusID", 4, 10)
                Dim failed As Integer = 0
                For i As Integer = 0 To dt.Rows.Count - 1
                    stat.StdStatusID = g.getID(7, "velveria")
                    stat.StatusID = dopStatus.SelectedValue
                    stat.StudentID = dt.Rows(i).Item(0).ToString()
                    ' The picked date gets the current time of day added, e.g. a chosen date at
                    ' midnight, saved at 14:30, is stored as that date at 14:30.
                    stat.EffectiveFrom = bdpEffectiveDate.SelectedDate.Add(Date.Now.TimeOfDay)
                    Try
                        ' Any error while reading the expiry picker is swallowed and leaves Expiry
                        ' unset, which keeps the expiry date optional.
                        If Not String.IsNullOrEmpty(bdpExpiry.SelectedValue.ToString()) Then
                            stat.Expiry = bdpExpiry.SelectedDate
                        End If
                    Catch
                    End Try

                    stat.Notes = txtNotes.Text
                    ' The school's current term is looked up again for each student.
                    stat.TermID = (New Utilities.school(New Utilities.GetUser().SchoolID)).getCurrentTerm()
                    ' Each insert has its own Try, so one failed student does not stop the rest;
                    ' failures are only counted.
                    Try
                        stat.Insert()
                    Catch
                        failed += 1
                    End Try
                Next
                If failed > 0 Then
                    ' E.g. 3 failures among 40 students shows "3 of 40 statuses could not be
                    ' saved."
                    Utilities.Alert.Show(failed & " of " & dt.Rows.Count & " statuses could not be saved.")
                Else
                    Utilities.Alert.Show("Saved Successfully")
                    ' The refresh header reloads the page after one second, and only on full
                    ' success, so partial results stay on screen with their message.
                    Response.AddHeader("REFRESH", "1, url='groupStatus.aspx'")
                End If
            Catch
                ' The outer catch covers errors outside the per-student inserts, such as creating
                ' the generator or looking up the term.
                Utilities.Alert.Show("Some or all statuses could not be saved.")
            End Try

        Else
            ' An empty result means no current student matched the chosen group in this school.
            Utilities.Alert.Show("No Students in selected group!")
        End If
    End Sub
End Class
