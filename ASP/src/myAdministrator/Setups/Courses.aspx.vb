''' <summary>
''' Serves a page that lists courses in a grid and lets an administrator add or rename one. On first
''' load it binds every course returned by the course search, then loads the course named by the
''' CourseID query string for editing when both that value and the user's school ID are non-empty.
''' The hidden field hdnSubjectID carries edit state between requests. If it holds an ID, Save
''' updates that course; if it is empty, Save generates a new ID and inserts. Data rows get a
''' client-side hover highlight.
''' </summary>
Public Class myAdministrator_Setups_Courses
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnSubjectID As System.Web.UI.WebControls.HiddenField
    Protected hdnSchoolID As System.Web.UI.WebControls.HiddenField
    Protected txtSubjectID As System.Web.UI.WebControls.TextBox
    Protected txtSubject As System.Web.UI.WebControls.TextBox
    Protected btnSave As System.Web.UI.WebControls.Button
    Protected grdSubjects As System.Web.UI.WebControls.GridView

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Runs only on the first request. On a postback, reloading the course here would overwrite
        ' the typed name before btnSave_Click reads it.
        If Not IsPostBack Then
            FillData()
            ' FillData runs before this block, so the grid is still bound if reading the query
            ' string or loading the course throws; the exception is discarded and the form stays
            ' empty.
            Try
                Dim courseID As String = Request.QueryString("CourseID")
                Dim schoolID As String = (New VelveRia.Classes.Utilities.GetUser).SchoolID
                If courseID IsNot Nothing AndAlso schoolID IsNot Nothing AndAlso courseID.Length > 0 AndAlso schoolID.Length > 0 Then
                    getCourse(courseID, schoolID)

                End If

            Catch

            End Try

        End If

    End Sub

    Private Sub getCourse(ByVal courseID As String, ByVal schoolID As String)
        Dim Course As VelveRia.Classes.Data.School.Course
        Course = VelveRia.Classes.Data.School.Course.Get(courseID, schoolID)
        txtSubject.Text = Course.CourseName
        ' Setting the hidden ID is what switches btnSave_Click from insert to update.
        hdnSubjectID.Value = Course.CourseID

    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Course As New VelveRia.Classes.Data.School.Course
        Dim str As New VelveRia.Classes.Utilities.StringFunctions
        Dim SchoolID As String = (New VelveRia.Classes.Utilities.GetUser).SchoolID

        If hdnSubjectID.Value.Length > 0 Then
            Course.CourseID = hdnSubjectID.Value
            Course.SchoolID = SchoolID

        Else
            ' The ID generator's arguments are passed exactly as they stand.
            Dim genID As New VelveRia.Classes.Utilities.GenerateID("S", "", "Course", "CourseID", 2, 4)
            Course.CourseID = genID.getID(3, "velveria")
            Course.SchoolID = SchoolID

        End If

        ' The name is stored in the form returned by StringFunctions.Title, not as typed.
        Course.CourseName = str.Title(txtSubject.Text)
        If hdnSubjectID.Value.Length <= 0 Then
            Course.Insert()
            ' The form is not cleared and hdnSubjectID is not set to the new ID, so another Save
            ' with the same text takes the insert path again.
            FillData()
        Else
            Course.Update()
            FillData()
        End If
    End Sub

    Private Sub FillData()
        Dim choose() As VelveRia.Classes.Data.School.Course
        choose = VelveRia.Classes.Data.School.Course.Search()

        grdSubjects.DataSource = choose
        grdSubjects.DataBind()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = System.Web.UI.WebControls.DataControlRowType.DataRow Then

            ' The current background is saved on the row element so that mouseout can restore it.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub

End Class
