' Maintains a school's education programs: the grid lists them, opening the page with an ID loads
' one into the form, and the form saves or the grid deletes. hdnID holds the key of the program
' being edited, and when it is empty the next save inserts under a generated "PR" ID. Every
' lookup, search and delete is scoped by the current user's SchoolID.
Imports VelveRia.Classes

Partial Public Class myAdministrator_Setups_Program
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            fillData()
            ' The grid's edit link passes the program as ID.
            Dim programID As String = Request.QueryString("ID")
            If Not String.IsNullOrEmpty(programID) Then
                getProgram(programID)
            End If
            txtProgram.Focus()
        End If
    End Sub

    Private Sub getProgram(ByVal programID As String)
        ' Get takes SchoolID first and the program ID second.
        Dim program As Data.School.EduPrograms = Data.School.EduPrograms.Get((New Utilities.GetUser).SchoolID, programID)
        hdnID.Value = program.ProgramID
        txtProgram.Text = program.ProgramName
        txtProgCode.Text = program.ProgramCode
        txtIDForm.Text = program.IDFormat
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim program As New Data.School.EduPrograms
        Dim sf As New Utilities.StringFunctions
        program.SchoolID = (New Utilities.GetUser).SchoolID
        ' hdnID decides both the ID source here and Insert or Update below, so it is read before
        ' clear() empties it.
        If hdnID.Value.Length > 0 Then
            program.ProgramID = hdnID.Value
        Else
            Dim genID As New Utilities.GenerateID("PR", "", "EduPrograms", "ProgramID", 3, 4)
            program.ProgramID = genID.getID(3, "velveria")
        End If
        ' Only the name goes through Title; the code is stored as typed.
        program.ProgramName = sf.Title(txtProgram.Text)
        program.ProgramCode = txtProgCode.Text
        ' An empty ID format leaves the property at its default instead of storing an empty
        ' string.
        If txtIDForm.Text.Length > 0 Then
            program.IDFormat = txtIDForm.Text
        End If
        If hdnID.Value.Length <= 0 Then
            program.Insert()
        Else
            program.Update()
        End If
        fillData()
        clear()
    End Sub

    Private Sub fillData()
        Dim regSearch As New Data.School.EduPrograms
        regSearch.SchoolID = (New Utilities.GetUser).SchoolID
        grd.DataSource = Data.School.EduPrograms.Search(regSearch)
        grd.DataBind()
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim programID As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        ' Delete is called with the keys directly, without loading the record first.
        Data.School.EduPrograms.Delete((New Utilities.GetUser).SchoolID, programID)
        ' The form is reset only when it shows the deleted program, so a later save cannot update
        ' a removed row.
        If hdnID.Value = programID Then
            clear()
        End If
        fillData()
    End Sub

    Private Sub clear()
        hdnID.Value = ""
        txtProgram.Text = ""
        txtProgCode.Text = ""
        txtIDForm.Text = ""
        txtProgram.Focus()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        ' Header, footer and pager rows get no hover script.
        If e.Row.RowType = DataControlRowType.DataRow Then
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub
End Class
