Imports Microsoft.VisualBasic
Imports VelveRia

Partial Class myAdministrator_Users_ParentChildren
    Inherits VelveRia.Classes.Utilities.BasePage
    ''' <summary>
    ''' Loads only on first request; postbacks keep the fields from view state. Without a UserID the
    ''' user is sent back to the parent list.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            Dim UserID As String = Request.QueryString("UserID")
            If Not String.IsNullOrEmpty(UserID) Then
                getData(UserID)
            Else
                Response.Redirect("ViewParents.aspx")
            End If
        End If
    End Sub

    Private Sub getData(ParentUserID As String)
        Try
            Dim parent As Classes.Data.School.Users = classes.Data.School.Users.Get(ParentUserID)
            txtUserID.Text = parent.UserID
            txtName.Text = parent.UserName
            txtEmail.Text = parent.Email
            ' A failure in the lookup shows an error, so the fields stay blank and the grid is
            ' never filled.
            Call fillGrid(ParentUserID)
        Catch
            pnlError.Visible = True
            lblError.Text = "Parent could not be found"
        End Try
    End Sub

    Private Sub fillGrid(ParentUserID As String)
        Dim Filter As New Classes.Data.School.ParentChildren
        ' Links are scoped to the signed-in user's school.
        Filter.SchoolID = (New Classes.Utilities.GetUser).SchoolID
        Filter.ParentUserID = ParentUserID

        Dim Children = Classes.Data.School.ParentChildren.Search(Filter)
        grd.DataSource = Children
        grd.DataBind()
    End Sub

    Protected Sub grd_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs)
        grd.PageIndex = e.NewPageIndex()
        ' The parent ID comes from txtUserID, which getData filled on first load.
        Call fillGrid(txtUserID.Text)
    End Sub

    Protected Sub grd_RowDeleting(sender As Object, e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim SchoolID As String = (New Classes.Utilities.GetUser).SchoolID
        ' Key order follows DataKeyNames "StudentID,ParentUserID": 0 is the student and 1 is the
        ' parent. Reordering DataKeyNames breaks this.
        Dim StudentID As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Dim ParentUserID As String = grd.DataKeys(e.RowIndex).Values(1).ToString
        ' A failed delete shows an error and the grid is left as it was.
        pnlError.Visible = False
        Try
            Dim C = Classes.Data.School.ParentChildren.Get(SchoolID, ParentUserID, StudentID)
            C.Delete()
            Call fillGrid(ParentUserID)
        Catch
            pnlError.Visible = True
            lblError.Text = "Child link could not be deleted"
        End Try
    End Sub

    Protected Sub btnFind_Click(sender As Object, e As System.EventArgs)
        pnlError.Visible = False
        Try
            Dim SchoolID As String = (New Classes.Utilities.GetUser).SchoolID
            Dim Student As Classes.Data.School.Students = Classes.Data.School.Students.Get(txtStudentID.Text, SchoolID)
            Dim ChildRecord As New Classes.Data.School.ParentChildren
            ChildRecord.SchoolID = SchoolID
            ChildRecord.ParentUserID = txtUserID.Text
            ChildRecord.StudentID = Student.StudentID
            ChildRecord.AssignedDate = Date.Now
            ' Any exception from Update falls back to Insert. Reassigning a linked student
            ' rewrites AssignedDate instead of adding a second row.
            Try
                ChildRecord.Update()
            Catch
                ChildRecord.Insert()
            End Try
            txtStudentID.Text = ""
            Call fillGrid(txtUserID.Text)
        Catch
            pnlError.Visible = True
            lblError.Text = "Student ID could not be found"
        End Try
    End Sub

End Class
