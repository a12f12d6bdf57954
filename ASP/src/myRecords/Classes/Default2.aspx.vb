' Assigns a student to a class, term, dormitory and scholarship, and lists the existing
' assignments for the selected class and term in a grid. The first load fills the class, year,
' dormitory and scholarship lists, then the terms for the selected year. Changing the year refills
' the terms, and changing the class or term rebinds the grid. Find looks up a student by ID and
' preselects their dormitory, scholarship and class. Editing a grid row loads a saved assignment
' back into the form and sets a hidden student ID, which marks the next save as an edit. Save
' checks for an existing registration, tries Update and then Insert, then clears the form and
' rebinds the grid.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities

Partial Public Class myRecords_Classes_Default2
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

#Region "Declarations"

#End Region

#Region "Page Event Handers"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The lists are filled only on the first request, so on postbacks the items and the user's
        ' selections stay as they are.
        If Not IsPostBack Then
            fillCombo()
            bdpDate.SelectedDate = Date.Now
        End If
    End Sub

    Private Sub getStudent(ByVal studentid As String, ByVal classid As String, ByVal termID As String)
        Dim schoolid As String = New GetUser().SchoolID
        Dim studentClass As StudentClasses = StudentClasses.Get(studentid, schoolid, termID)
        hdnClassID.Value = studentClass.ClassID
        ' The year is found by the text FieldNames.TermAccYear gives for the term, so that the
        ' term list can be refilled for that year before the term is selected; if no item matches,
        ' IndexOf gives -1 and the year selection is cleared.
        drpCurrentAcademicYear.SelectedIndex = drpCurrentAcademicYear.Items.IndexOf(drpCurrentAcademicYear.Items.FindByText(FieldNames.TermAccYear(studentClass.TermID)))
        fillterms()
        drpCurrentTerm.SelectedValue = studentClass.TermID
        bdpDate.SelectedDate = Date.Parse(studentClass.DateAssigned.ToString)
        hdnStudentID.Value = studentClass.StudentID
        dopClass.SelectedValue = studentClass.ClassID
        txtStudentID.Text = studentClass.StudentID
        drpDorm.SelectedValue = studentClass.DormID
        dopScholarship.SelectedValue = studentClass.ScholarshipID
        ' The ID is locked while editing so the key of the loaded record cannot be changed before
        ' saving.
        txtStudentID.ReadOnly = True
        btnSave.Enabled = True
        Dim student As VelveRia.Classes.Data.School.Students = VelveRia.Classes.Data.School.Students.Get(studentid, schoolid)
        lblName.Text = student.Surname & ", " & student.FirstName + " " + student.OtherName
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, for example
    ''' O'Neil becomes O''Neil; Nothing is returned unchanged.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    Private Sub fillCombo()

        ' Each query selects an ID column and then a name column, limited to the current user's
        ' school.
        Dim strclass As String = " Select ClassID,ClassName from velveria.Classes where SchoolID = '" & SqlLiteral(New GetUser().SchoolID) & "' Order By sortIndex"
        Dim yearSql As String = " Select YearID,AcademicYear from velveria.SchoolYear where SchoolID = '" & SqlLiteral(New GetUser().SchoolID) & "' order by IsCurrent DESC"
        Dim utils As New VelveRia.Classes.Utilities.Utils()
        utils.PopulateCombos(dopClass, strclass)
        utils.PopulateCombos(drpCurrentAcademicYear, yearSql)
        Dim sqlDorm As String = "Select DormID, Dormitory from velveRia.Dormitory where SchoolID = '" & SqlLiteral(New GetUser().SchoolID) & "'"
        Dim sqlScholarship As String = "select ScholarshipID,Name from velveria.Scholarships where SchoolID = '" & SqlLiteral(New GetUser().SchoolID) & "'"

        utils.PopulateCombos(drpDorm, sqlDorm)
        utils.PopulateCombos(dopScholarship, sqlScholarship)

        ' Terms are filled last because their query uses the academic year selected in the list
        ' just populated.
        fillterms()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' A non-empty class name means the student already has an assignment in the selected term,
        ' so the save stops with a message.
        Dim registeredIN As String = checkRegistered()
        If Not String.IsNullOrEmpty(registeredIN) Then
            Alert.Show("This Student has Already been registered for " & registeredIN & " in the term selected!")
            Exit Sub
        End If

        ' When CanRegister returns False the save ends with no message from this page.
        Dim bCanSave As Boolean = (New VelveRia.Classes.Utilities.ClassesManager).CanRegister(txtStudentID.Text)
        If (Not bCanSave) Then
            Exit Sub
        End If

        Dim schoolid As String = New GetUser().SchoolID
        Dim studentClass As New StudentClasses
        Dim strFunctions As New StringFunctions

        ' The student ID is stored in upper case whatever case was typed.
        studentClass.StudentID = txtStudentID.Text.ToUpper
        studentClass.ClassID = dopClass.SelectedValue
        studentClass.SchoolID = schoolid
        studentClass.TermID = drpCurrentTerm.SelectedValue
        studentClass.DateAssigned = bdpDate.SelectedDate
        ' An empty dormitory or scholarship selection leaves that property at its default rather
        ' than storing an empty string.
        If Not String.IsNullOrEmpty(drpDorm.SelectedValue) Then
            studentClass.DormID = drpDorm.SelectedValue
        End If
        If Not String.IsNullOrEmpty(dopScholarship.SelectedValue) Then
            studentClass.ScholarshipID = dopScholarship.SelectedValue
        End If


        Try

            ' Update is tried first and any exception from it falls through to Insert, so a new
            ' registration is saved only after Update fails; if Insert also throws, the outer
            ' handler shows the error and the form is left filled.
            Try
                studentClass.Update()

            Catch
                studentClass.Insert()
            End Try

        Catch
            Alert.Show("Critical Error! Please contact system administrator")
            Exit Sub
        End Try

        ' After a save the form is cleared, the grid rebound, and the ID field and hidden ID
        ' reset, so the next save is treated as a new registration.
        clear()
        FillData()
        txtStudentID.ReadOnly = False
        Alert.Show("Saved Successfully")
        hdnStudentID.Value = ""

    End Sub
    ''' <summary>
    ''' Look at whether the student has already been registered
    ''' for the selected term and return the class name if
    ''' registered.
    ''' </summary>
    ''' <returns>The Class name</returns>
    Private Function checkRegistered() As String
        ' The check runs only when the hidden student ID is empty, that is, when not editing; if
        ' Get throws, the student is taken as unregistered and Nothing is returned.
        Dim strClassName As String = Nothing
        If String.IsNullOrEmpty(hdnStudentID.Value) Then
            Try
                Dim studentClass As StudentClasses = StudentClasses.Get(txtStudentID.Text, New GetUser().SchoolID, drpCurrentTerm.SelectedValue)
                strClassName = FieldNames.ClassName(studentClass.ClassID)
            Catch
                'Not registered...leave blank will show an empty class name
            End Try
        End If

        Return strClassName

    End Function

    Private Sub clear()
        txtStudentID.Text = ""
        lblName.Text = ""
        bdpDate.SelectedDate = Date.Now
        ' Index 0 returns each of these lists to its first item.
        dopScholarship.SelectedIndex = 0
        drpDorm.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Rebinds the grid with the assignments matching the user's school and the selected class and
    ''' term, so it must run after those lists have selections.
    ''' </summary>
    Private Sub FillData()
        Dim schoolID As String = New GetUser().SchoolID
        Dim criteria As New StudentClasses

        criteria.SchoolID = schoolID
        criteria.ClassID = dopClass.SelectedValue
        criteria.TermID = drpCurrentTerm.SelectedValue


        Dim results As StudentClasses() = StudentClasses.Search(criteria)
        grdStudentClasses.DataSource = results
        grdStudentClasses.DataBind()

    End Sub

    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        FillData()
    End Sub

    Protected Sub grdStudentClasses_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim schoolid As String = New GetUser().SchoolID
        ' The grid's data keys are read in the order student, class, term; the term is trimmed
        ' before use.
        Dim studentid As String = grdStudentClasses.DataKeys(e.RowIndex).Values(0).ToString
        Dim classid As String = grdStudentClasses.DataKeys(e.RowIndex).Values(1).ToString
        Dim termID As String = grdStudentClasses.DataKeys(e.RowIndex).Values(2).ToString.Trim
        Try

            ' The record is reloaded by student, school and term, then deleted; the grid is
            ' refreshed only when both steps succeed.
            Dim studentClass As StudentClasses = StudentClasses.Get(studentid, schoolid, termID)

            studentClass.Delete()
            FillData()
        Catch
            Alert.Show("Critical Error! Please contact system administrator")
        End Try
    End Sub

    Protected Sub btnFind_Click(sender As Object, e As System.EventArgs)
        Dim schoolid As String = New GetUser().SchoolID
        Dim studentid As String = txtStudentID.Text

        Try
            Dim student As Students = Students.Get(studentid, schoolid)
            btnSave.Enabled = True
            lblName.Text = student.Surname & ", " & student.FirstName + " " + student.OtherName
            Dim cl As New ClassesManager

            ' The returned array holds dormitory, scholarship and class at indexes 0, 1 and 2;
            ' each empty entry, or a Nothing array, falls back to the student's stored default.
            Dim shdormSchol As String() = cl.getCurrentDormScholraship(txtStudentID.Text)
            ' Errors while selecting these values are ignored so the grid still refreshes for the
            ' found student.
            Try

                If shdormSchol Is Nothing Then
                    drpDorm.SelectedValue = student.DormID
                    dopScholarship.SelectedValue = student.ScholarshipID
                    dopClass.SelectedValue = student.FirstClassID
                Else
                    If String.IsNullOrEmpty(shdormSchol(0)) Then
                        drpDorm.SelectedValue = student.DormID
                    Else
                        drpDorm.SelectedValue = shdormSchol(0)
                    End If
                    If String.IsNullOrEmpty(shdormSchol(1)) Then
                        dopScholarship.SelectedValue = student.ScholarshipID
                    Else
                        dopScholarship.SelectedValue = shdormSchol(1)
                    End If
                    If String.IsNullOrEmpty(shdormSchol(2)) Then
                        dopClass.SelectedValue = student.FirstClassID
                    Else
                        dopClass.SelectedValue = shdormSchol(2)
                    End If
                End If

            Catch
            End Try

            FillData()

        Catch
            ' Any failure in the lookup shows the error panel and disables Save, so no assignment
            ' can be saved for an unknown ID.
            pnlError.Visible = True
            lblError.Text = "StudentID could Not be found, please enter StudentID or Search for it"
            btnSave.Enabled = False
        End Try

    End Sub

    Protected Sub grdStudentClasses_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The new page index is set before rebinding so the grid shows the requested page.
        grdStudentClasses.PageIndex = e.NewPageIndex
        FillData()
    End Sub

    Protected Sub drpCurrentAcademicYear_SelectedIndexChanged(sender As Object, e As System.EventArgs)
        fillterms()
    End Sub

    Private Sub fillterms()
        Dim utils As New VelveRia.Classes.Utilities.Utils()
        ' Terms are limited to the selected year and the user's school, with the current term
        ' listed first.
        Dim strTerms As String = " Select TermID,TermName from velveria.Term where YearID='" & SqlLiteral(drpCurrentAcademicYear.SelectedValue) & "' and SchoolID = '" & SqlLiteral(New GetUser().SchoolID) & "' order by IsCurrent DESC"
        utils.PopulateCombos(drpCurrentTerm, strTerms)
    End Sub

    Protected Sub drpCurrentTerm_SelectedIndexChanged(sender As Object, e As System.EventArgs)
        FillData()
    End Sub

    Protected Sub grdStudentClasses_RowEditing(sender As Object, e As System.Web.UI.WebControls.GridViewEditEventArgs)
        ' The keys are read in the same student, class, term order as in the delete handler.
        Dim studentid As String = grdStudentClasses.DataKeys(e.NewEditIndex).Values(0).ToString
        Dim classid As String = grdStudentClasses.DataKeys(e.NewEditIndex).Values(1).ToString
        Dim termID As String = grdStudentClasses.DataKeys(e.NewEditIndex).Values(2).ToString.Trim()
        getStudent(studentid, classid, termID)
    End Sub
    ''' <summary>
    ''' Color the rows of the students
    ''' </summary>
    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' The row's background colour is kept in a custom property on hover so that mouseout
            ' can restore it.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub
#End Region

End Class
