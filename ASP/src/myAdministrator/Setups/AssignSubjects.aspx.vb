' Links a subject to a teacher, class and school year for the current user's school, and lists the
' saved links in a grid. On first load it fills the year, teacher and class dropdowns. If the
' query string carries an ID, course and teacher, it then loads that record into the form, and may
' keep its ID in a hidden field so that a save replaces the record. The subject list depends on
' the chosen class, so fillClassSubjects must run after the class is set. Saving, deleting, paging
' and each dropdown change end by calling fillData, which filters the grid by whichever dropdowns
' hold a value.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes

Public Class myAdministrator_Setups_AssignSubjects
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnID As Global.System.Web.UI.WebControls.HiddenField
    Protected lbTable As Global.System.Web.UI.WebControls.Label
    Protected lblinform As Global.System.Web.UI.WebControls.Label
    Protected lbClassCat As Global.System.Web.UI.WebControls.Label
    Protected dopSchoolYear As Global.System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected Label2 As Global.System.Web.UI.WebControls.Label
    Protected dopTeacher As Global.System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected Label1 As Global.System.Web.UI.WebControls.Label
    Protected dopClass As Global.System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected Label3 As Global.System.Web.UI.WebControls.Label
    Protected dopSubject As Global.System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator4 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnSave As Global.System.Web.UI.WebControls.Button
    Protected grd As Global.System.Web.UI.WebControls.GridView

    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' loadCombo runs first because SelectedValue can only be set to a value already in a list.
        ' Any exception from the query-string steps is discarded by the empty Catch, and the form
        ' keeps whatever was set before it.
        If Not IsPostBack Then
            loadCombo()
            Try
                Dim ID As String = Request.QueryString("ID")
                Dim courseID As String = Request.QueryString("Course_ID")
                Dim TeacherID As String = Request.QueryString("Teacher_ID")
                ' All three keys are required because CoursesTeachers.Get looks a record up by ID,
                ' course and teacher together.
                If Not String.IsNullOrEmpty(ID) AndAlso Not String.IsNullOrEmpty(courseID) AndAlso Not String.IsNullOrEmpty(TeacherID) Then
                    Me.getDetail(ID, courseID, TeacherID)
                End If

                ' This runs after getDetail, so when both are given the SchoolYear value replaces
                ' the year read from the record.
                Dim schoolYear As String = Request.QueryString("SchoolYear")
                If Not String.IsNullOrEmpty(schoolYear) Then
                    dopSchoolYear.SelectedValue = schoolYear
                    Me.fillData()
                End If
            Catch : End Try
            dopSchoolYear.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Copies a stored record's year, teacher and class into the dropdowns. It then rebuilds the
    ''' subject list for that class before selecting the record's subject.
    ''' </summary>
    Private Sub getDetail(ByVal ID As String, ByVal courseID As String, ByVal TeacherID As String)
        Dim SchoolID As String = New Utilities.GetUser().SchoolID

        Dim rdr As Data.School.CoursesTeachers = Data.School.CoursesTeachers.Get(ID, SchoolID, courseID, TeacherID)
        dopSchoolYear.SelectedValue = rdr.YearID
        dopTeacher.SelectedValue = rdr.TeacherID
        dopClass.SelectedValue = rdr.ClassID
        Call fillClassSubjects()

        ' This must follow fillClassSubjects, because the subject list only holds subjects of the
        ' class selected just above.
        dopSubject.SelectedValue = rdr.CourseID

        Dim action As String = Request.QueryString("Action")
        ' Without an Action value the record's ID is kept, so a save replaces it. With any Action
        ' value hdnID stays empty, so a save inserts a new record holding the loaded values.
        If String.IsNullOrEmpty(action) Then
            hdnID.Value = rdr.Id
        End If

    End Sub
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Obj As New Data.School.CoursesTeachers()
        Obj.SchoolID = New Utilities.GetUser().SchoolID
        Dim str As New Utilities.StringFunctions

        ' A non-empty hdnID means an existing record is being edited. An empty one means a new
        ' record gets an ID from Utilities.GenerateID.
        If hdnID.Value.Length > 0 Then
            Obj.Id = hdnID.Value
        Else
            Dim ID As New Utilities.GenerateID("CT", "", "CoursesTeachers", "ID", 3, 6)
            Obj.Id = ID.getID(4, "velveria")
        End If

        Obj.CourseID = dopSubject.SelectedValue
        Obj.TeacherID = dopTeacher.SelectedValue
        Obj.YearID = dopSchoolYear.SelectedValue
        Obj.ClassID = dopClass.SelectedValue



        ' The duplicate check only applies to new records. An existing assignment of the same
        ' subject, class and year in this school blocks the insert, whichever teacher holds it.
        If hdnID.Value.Length <= 0 Then
            If checkExists(dopSubject.SelectedValue, dopClass.SelectedValue, dopSchoolYear.SelectedValue) Then
                Utilities.Alert.Show("Subject Has already been assigned to a teacher in this Class!")
                Return
            End If
            Obj.Insert()
        Else
            ' An edit removes every record with this ID in the school, then inserts the form
            ' values under the same ID.
            deleteMatch(Obj.Id)
            Obj.Insert()
        End If


        Utilities.Alert.Show("Saved Successfully")
        ' clear resets the class and empties the subjects but leaves year and teacher selected.
        ' The following fillData therefore filters by those two and by the first class item.
        Call clear()
        Call fillData()
    End Sub

    ''' <summary>
    ''' Searches by school and ID and deletes each match. It returns False if any step throws;
    ''' deletions already made before the failure remain.
    ''' </summary>
    Private Function deleteMatch(ByVal ID As String) As Boolean
        Try
            Dim SchoolID As String = New Utilities.GetUser().SchoolID
            Dim Search As New Data.School.CoursesTeachers : Search.SchoolID = SchoolID
            Search.Id = ID
            For Each p As Data.School.CoursesTeachers In Data.School.CoursesTeachers.Search(Search)
                p.Delete()
            Next
        Catch
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Returns True when at least one record matches school, subject, class and year. The teacher
    ''' is not part of the criteria.
    ''' </summary>
    Private Function checkExists(ByVal subjectID As String, ByVal ClassID As String, ByVal YearID As String) As Boolean

        Dim schoolID As String = New Utilities.GetUser().SchoolID
        Dim search As New Data.School.CoursesTeachers
        search.SchoolID = schoolID
        search.CourseID = subjectID
        search.ClassID = ClassID
        search.YearID = YearID
        Dim list() As Data.School.CoursesTeachers = Data.School.CoursesTeachers.Search(search)

        If list.Length > 0 Then
            Return True
        Else
            Return False
        End If

    End Function
    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs)
        Dim SchoolID As String = New Utilities.GetUser().SchoolID
        ' The DataKeys order of ID, course and teacher must match the grid's key fields. A failing
        ' delete or refresh is ignored, leaving the grid as it was.
        Dim ID As String = Me.grd.DataKeys(e.RowIndex).Values(0).ToString()
        Dim CourseID As String = Me.grd.DataKeys(e.RowIndex).Values(1).ToString()
        Dim TeacherID As String = Me.grd.DataKeys(e.RowIndex).Values(2).ToString()
        Dim p As Data.School.CoursesTeachers = Data.School.CoursesTeachers.Get(ID, SchoolID, CourseID, TeacherID)
        Try
            p.Delete()
            Call fillData()
        Catch : End Try
    End Sub
    Private Sub loadCombo()
        Dim SchoolID As String = New Utilities.GetUser().SchoolID

        ' Single quotes are doubled before the value goes into a SQL string literal, so a quote in
        ' the school ID stays inside the literal.
        Dim SchoolYear As String = "select YearID,AcademicYear from velveria.SchoolYear Where SchoolID = '" & Replace(SchoolID, "'", "''") & "'"
        ' Only staff whose position has Teach='True' and who are not marked deleted (false or
        ' null) are listed. Each is shown as "Surname, Firstname OtherNames", with isnull turning
        ' missing parts into empty text.
        Dim Teachers As String = "select TeacherID,(isnull(Surname,'') + ', '+isnull(Firstname,'') + ' '+isnull(OtherNames,''))  as TeacherName from velveria.Staff st Inner Join velveRia.StaffPositions po ON st.JobTitle = po.PosID  Where st.SchoolID = '" & Replace(SchoolID, "'", "''") & "' And Teach='True' And (Deleted='false' Or Deleted is null)  Order By TeacherName"
        Dim Classes As String = "select ClassID,ClassName from velveria.Classes  Where SchoolID = '" & Replace(SchoolID, "'", "''") & "' Order By sortIndex"

        Dim util As New Utilities.Utils
        util.PopulateCombos(dopSchoolYear, SchoolYear)
        util.PopulateCombos(dopTeacher, Teachers)
        util.PopulateCombos(dopClass, Classes)
    End Sub
    ''' <summary>
    ''' With no class selected, nothing happens and the previous subject list stays.
    ''' </summary>
    Private Sub fillClassSubjects()
        If dopClass.SelectedValue <> "" Then
            dopSubject.Items.Clear()
            Dim sql As String = "select s.SubjectID,s.SubjectName from velveria.Subjects s " & _
                                " inner join velveria.ClassSubject c on c.SubjectID=s.SubjectID " & _
                                "where c.ClassID='" & Replace(dopClass.SelectedValue, "'", "''") & "' " & _
                                " and c.SchoolID = '" & Replace(New Utilities.GetUser().SchoolID, "'", "''") & "'"

            Dim util As New Utilities.Utils
            util.PopulateCombos(Me.dopSubject, sql)
        End If
    End Sub
    ''' <summary>
    ''' An empty dropdown value adds no filter for that field. For example, a chosen year with
    ''' teacher and class blank lists every record of that year in the school.
    ''' </summary>
    Private Sub fillData()
        Dim SchoolID As String = New Utilities.GetUser().SchoolID

        Dim Search As New Data.School.CoursesTeachers : Search.SchoolID = SchoolID
        If dopSchoolYear.SelectedValue <> "" Then Search.YearID = dopSchoolYear.SelectedValue
        If dopTeacher.SelectedValue <> "" Then Search.TeacherID = dopTeacher.SelectedValue
        If dopClass.SelectedValue <> "" Then Search.ClassID = dopClass.SelectedValue


        Dim list() As Data.School.CoursesTeachers = Data.School.CoursesTeachers.Search(Search)
        grd.DataSource = list
        grd.DataBind()

    End Sub


    Private Sub clear()
        hdnID.Value = ""
        dopSubject.Items.Clear()
        ' Setting SelectedIndex to 0 requires the class list to hold at least one item.
        dopClass.SelectedIndex = 0
        dopSubject.Focus()
    End Sub

    Protected Sub dopSchoolYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call fillData()
    End Sub

    Protected Sub dopTeacher_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call fillData()
    End Sub

    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Subjects are reloaded for the new class before the grid is refreshed with the class
        ' filter.
        Call fillClassSubjects()
        Call fillData()
    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs)
        ' The new page index is stored before rebinding, so the grid shows the requested page of
        ' the refreshed list.
        grd.PageIndex = e.NewPageIndex
        Call fillData()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' The row's current background is saved on the element as originalstyle, so mouseout
            ' can restore it after the highlight.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub
End Class
