' Maintains classes for the user's school: name, program, category, class teacher, ID format and
' sort index. On first load the program, category and teacher lists and the class grid are filled,
' and then a class named by the ID query value is loaded. The hidden field hdnID holds the ClassID
' being edited: if it is empty, Save inserts a class with a generated ID; otherwise Save updates
' that class. Each save also records the chosen teacher against the school's current term. When an
' Action query value is present, the form is filled but hdnID stays empty, so saving creates a new
' class from the loaded values.
Imports System.Data.SqlClient
Imports System.Web.UI.WebControls
Imports VelveRia.Classes
Imports VelveRia.Classes.Data


Partial Class myAdministrator_Setups_Class
    Inherits VelveRia.Classes.Utilities.BasePage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombo()
            fillData()

            Try
                Dim ID As String = Request.QueryString("ID")

                ' When ID is absent or empty, loading is skipped.
                If ID IsNot Nothing AndAlso ID.Length > 0 Then
                    getDetail(ID)
                End If
            Catch

            End Try
            Me.txtClass.Focus()
        End If

    End Sub

    Private Sub getDetail(ByVal ID As String)
        Dim u As New Utilities.GetUser
        Dim schoolID As String = u.SchoolID
        Dim bp As School.Classes = School.Classes.Get(ID, schoolID)

        Me.txtClass.Text = bp.ClassName
        Me.dopProgram.SelectedValue = bp.ProgramID
        Me.dopClassCat.SelectedValue = bp.CategoryID
        Me.dopTeacher.SelectedValue = bp.TeacherID
        Me.txtIDForm.Text = bp.IDFormat
        Me.txtSIndex.Text = bp.SortIndex.ToString()

        Dim s As String = Request.QueryString("Action")
        ' With a non-empty Action value hdnID stays empty, so the loaded values are saved as a new
        ' class with a fresh ID.
        If String.IsNullOrEmpty(s) Then
            hdnID.Value = bp.ClassID
        End If
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' ClassID keeps the reused or generated ID so the teacher history is written for the same
        ' class that was saved.
        Dim ClassID As String = ""
        Dim bp As New School.Classes
        Dim u As New Utilities.GetUser
        Dim sch As String = u.SchoolID

        Dim sf As New Utilities.StringFunctions
        bp.SchoolID = sch
        If Me.hdnID.Value.Length > 0 Then
            bp.ClassID = Me.hdnID.Value
            ClassID = hdnID.Value
        Else
            Dim autoID As New Utilities.GenerateID("CL", "", "Classes", "ClassID", 3, 4)
            bp.ClassID = autoID.getID(3, "velveria")
            ClassID = bp.ClassID
        End If

        bp.ClassName = Me.txtClass.Text.Trim

        ' The optional fields are set only when they have a value; otherwise they keep what New
        ' School.Classes gave them.
        If Me.dopProgram.SelectedValue.Length > 0 Then
            bp.ProgramID = Me.dopProgram.SelectedValue
        End If


        If Me.dopClassCat.SelectedValue.Length > 0 Then
            bp.CategoryID = Me.dopClassCat.SelectedValue
        End If
        If Me.dopTeacher.SelectedValue.Length > 0 Then

            bp.TeacherID = Me.dopTeacher.SelectedValue

        End If

        If Me.txtIDForm.Text.Length > 0 Then
            bp.IDFormat = Me.txtIDForm.Text
        End If

        Try

            ' Short.Parse accepts only whole numbers from -32768 to 32767, so "2.5" or "40000"
            ' ends the save here before anything, including the history, is written.
            bp.SortIndex = Short.Parse(Me.txtSIndex.Text)

        Catch
            Utilities.Alert.Show("Sort Index must be a whole number")
            Exit Sub
        End Try

        If hdnID.Value.Length <= 0 Then
            bp.Insert()
        Else
            bp.Update()
        End If

        'save Class Teacher History
        saveTeacherHistory(ClassID)

        Utilities.Alert.Show("Saved Successfully")
        clear()
        fillData()


    End Sub

    ''' <summary>
    ''' Update is tried first and Insert runs only if Update throws; a failing Insert is not caught
    ''' here and reaches btnSave_Click after the class itself was already saved.
    ''' </summary>
    Private Sub saveTeacherHistory(ByVal classID As String)
        Dim ch As New School.ClassesTeacherHistory
        ch.ClassID = classID
        ch.SchoolID = New Utilities.GetUser().SchoolID
        ' The history is filed under the school's current term at the moment of saving.
        ch.TermID = New Utilities.school(ch.SchoolID).getCurrentTerm
        ' The teacher is taken from the list even when nothing is selected, unlike bp.TeacherID,
        ' which is set only for a non-empty selection.
        ch.TeacherID = Me.dopTeacher.SelectedValue

        Try
            ch.Update()
        Catch
            ch.Insert()
        End Try
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim u As New Utilities.GetUser
        Dim schoolID As String = u.SchoolID
        Dim ClassID As String = Me.grd.DataKeys(e.RowIndex).Values(0).ToString()
        ' The first data key of the clicked row is the ClassID.
        Dim bp As School.Classes = School.Classes.Get(ClassID, schoolID)

        ' A failed delete shows a message and the grid is not refreshed.
        Try
            bp.Delete()
            If Me.hdnID.Value = ClassID Then
                clear()
            End If
            fillData()
        Catch
            Utilities.Alert.Show("Class could not be deleted")
        End Try
    End Sub

    Private Sub loadCombo()
        Dim u As New Utilities.GetUser
        ' A Nothing SchoolID becomes empty, and single quotes are doubled so the value stays
        ' inside each SQL literal.
        Dim schoolID As String = If(u.SchoolID, "").Replace("'", "''")
        Dim SQL As String = "Select ProgramName + ' [' + ProgramCode + ']' As ProgramName, ProgramID from velveRia.EduPrograms Where SchoolID = '" & schoolID & "'"
        Dim SQL1 As String = "Select CategoryID, Description from velveRia.ClassCategory Where SchoolID = '" & schoolID & "'"
        ' Only staff whose position has Teach set and who are not marked deleted (false or null)
        ' are listed, sorted by name; isnull keeps one missing name part from nulling the whole
        ' name.
        Dim SQL2 As String = "select TeacherID,(isnull(Surname,'') + ', '+isnull(Firstname,'') + ' '+isnull(OtherNames,''))  as TeacherName from velveria.Staff st Inner Join velveRia.StaffPositions po ON st.JobTitle = po.PosID  Where st.SchoolID = '" & schoolID & "' And Teach='True' And (Deleted='false' Or Deleted is null)  Order By TeacherName"
        Dim uty As New Utilities.Utils

        uty.PopulateCombos(Me.dopProgram, SQL)
        uty.PopulateCombos(Me.dopClassCat, SQL1)
        uty.PopulateCombos(Me.dopTeacher, SQL2)

    End Sub

    Private Sub fillData()
        Dim u As New Utilities.GetUser
        Dim s As New School.Classes
        s.SchoolID = u.SchoolID

        ' Only the school filter is set, so every class of the school is listed; paging is left to
        ' the grid.
        Dim ss() As School.Classes = School.Classes.Search(s)

        Me.grd.DataSource = ss
        Me.grd.DataBind()

    End Sub

    Private Sub clear()
        Me.hdnID.Value = ""
        Me.txtClass.Text = ""
        Me.txtIDForm.Text = ""
        Me.txtSIndex.Text = ""
        ' Program and teacher return to their first item, but the class category keeps its
        ' selection.
        Me.dopProgram.SelectedIndex = 0
        Me.dopTeacher.SelectedIndex = 0
        Me.txtClass.Focus()
    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The new page index must be set before rebinding, or the grid shows the old page again.
        grd.PageIndex = e.NewPageIndex
        fillData()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub

End Class
