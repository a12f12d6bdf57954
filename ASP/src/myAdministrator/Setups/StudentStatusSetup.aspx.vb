' Lets an administrator manage the student statuses of the signed-in user's school. It lists them
' in a grid, loads one into the form when the query string carries an ID, and saves or deletes
' entries. The hidden field holds the StatusID being edited. When it is empty, a save inserts a
' record under a newly generated ID; otherwise the save updates. Saving a status as default first
' clears the default flag on every status of that school.
Imports VelveRia.Classes
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class myAdministrator_Setups_StudentStatusSetup
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Runs only on the first request, so postbacks keep what the user typed.
        If Not IsPostBack Then
            fillData()
            Try
                Dim ID As String = Request.QueryString("ID")
                ' A missing ID comes back as Nothing, which VB treats as equal to "", so nothing
                ' is loaded.
                If Not ID = "" Then
                    Me.getDetail(ID)
                End If
            Catch ex As Exception
                ' Any load failure shows an alert instead of an error page, and the form stays
                ' blank.
                Utilities.Alert.Show("The selected status could not be loaded.")
            End Try
            txtStatusType.Focus()
        End If
    End Sub
    Private Sub getDetail(ByVal ID As String)
        Dim SchoolID As String = New Utilities.GetUser().SchoolID

        Dim c As VelveRia.Classes.Data.School.StudentStatusSetup = VelveRia.Classes.Data.School.StudentStatusSetup.Get(ID, SchoolID)
        txtStatusType.Text = c.StatusName
        txtDescr.Text = c.Descr
        ' Booleans convert to "True" or "False", so they are lowercased to match the radio values
        ' "true" and "false" that clear() also sets.
        radDefault.SelectedValue = c.IsDefault.ToString.ToLower
        radRegRestrict.SelectedValue = c.AllowReg.ToString.ToLower
        ' Holding the ID here makes the next save an update rather than an insert.
        Me.hdnID.Value = c.StatusID
    End Sub
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim c As New VelveRia.Classes.Data.School.StudentStatusSetup
        c.SchoolID = New Utilities.GetUser().SchoolID
        If hdnID.Value.Length > 0 Then
            c.StatusID = hdnID.Value
        Else
            Dim g As New Utilities.GenerateID("STS", "", "StudentStatusSetup", "StatusID", 4, 5)
            c.StatusID = g.getID(2, "velveria")
        End If
        'Remove exitsting default 
        If Convert.ToBoolean(Me.radDefault.SelectedValue) Then
            ' The reset runs before this record is written, so the record's own true flag is
            ' stored after the old defaults are cleared.
            Me.resetStatus(c.SchoolID)
        End If


        c.StatusName = txtStatusType.Text
        c.Descr = txtDescr.Text
        c.IsDefault = Boolean.Parse(radDefault.SelectedValue)
        c.AllowReg = Boolean.Parse(radRegRestrict.SelectedValue)

        ' The hidden field is still unchanged here, so a newly generated ID leads to an insert.
        If hdnID.Value.Length <= 0 Then
            c.Insert()
        Else
            c.Update()
        End If

        Utilities.Alert.Show("Saved Successfully")
        clear()
        fillData()

    End Sub
    Private Sub resetStatus(ByVal SchoolID As String)
        ' Single quotes in the school ID are doubled so the value stays inside the SQL string
        ' literal.
        Dim sql As String = "UPDATE velveria.StudentStatusSetup set IsDefault='false' where IsDefault='true' and SchoolID='" & Replace(SchoolID, "'", "''") & "'"
        Dim dsql As New Utilities.Services.DataUtil
        dsql.CustomUpdate(sql)
    End Sub
    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs)
        Dim SchoolID As String = New Utilities.GetUser().SchoolID
        ' The row's first data key is the StatusID.
        Dim ID As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Dim c As VelveRia.Classes.Data.School.StudentStatusSetup = VelveRia.Classes.Data.School.StudentStatusSetup.Get(ID, SchoolID)
        c.Delete()
        ' If the deleted row is the one in the form, the form is cleared so a later save does not
        ' update a removed record.
        If Me.hdnID.Value = ID Then
            clear()
        End If
        fillData()
    End Sub
    Private Sub fillData()
        Dim t As New VelveRia.Classes.Data.School.StudentStatusSetup()
        t.SchoolID = New Utilities.GetUser().SchoolID
        ' The template object carries only the SchoolID as the search criterion.
        Dim search() As VelveRia.Classes.Data.School.StudentStatusSetup = VelveRia.Classes.Data.School.StudentStatusSetup.Search(t)
        grd.DataSource = search
        grd.DataBind()
    End Sub
    Private Sub clear()
        Me.hdnID.Value = ""
        txtStatusType.Text = ""
        txtDescr.Text = ""
        txtStatusType.Focus()
        Me.radDefault.SelectedValue = "false"
        Me.radRegRestrict.SelectedValue = "false"
    End Sub
    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' The row's current background is kept in originalstyle so that mouseout can restore
            ' it.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub

End Class
