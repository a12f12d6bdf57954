' Maintains the current school's fund income types: a grid lists them, one text box adds or edits
' a type, and grid rows can be deleted. hdnID carries the mode across postbacks. Empty means the
' next Save inserts a type with a generated ID; a value means it holds the TypeID being edited and
' Save updates it. After every change, fillData rebinds the grid from a search by school.
Imports VelveRia.Classes
Imports VelveRia.Classes.Data
Imports VelveRia.Classes.UI
Imports VelveRia.Classes.Utilities

Public Class myFund_Setups_IncomeTypes
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnID As System.Web.UI.WebControls.HiddenField
    Protected lbTable As System.Web.UI.WebControls.Label
    Protected lblinform As System.Web.UI.WebControls.Label
    Protected lbTitle As System.Web.UI.WebControls.Label
    Protected txtType As System.Web.UI.WebControls.TextBox
    Protected RequiredFieldValidator1 As System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnSave As System.Web.UI.WebControls.Button
    Protected grd As System.Web.UI.WebControls.GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsPostBack = False Then
            fillData()
            Try
                Dim ID As String
                ID = Request.QueryString("ID")
                ' A non-empty ID in the query string opens that type for editing. Any failure is
                ' swallowed and leaves the form blank.
                If ID IsNot Nothing AndAlso ID.Length > 0 Then
                    getDetail(ID)
                End If


            Catch ex As Exception


            End Try
            txtType.Focus()

        End If
    End Sub
    Private Sub getDetail(ByVal ID As String)

        Dim sc As String = New Utilities.GetUser().SchoolID

        Dim dt As Data.School.FundIncomeTypes
        dt = Data.School.FundIncomeTypes.Get(ID, sc)
        txtType.Text = dt.Type
        ' Filling hdnID switches the next Save to update mode.
        hdnID.Value = dt.TypeID
    End Sub
    Private Sub fillData()

        ' Only SchoolID is set on this object, so Search filters by school alone.
        Dim dc As New Data.School.FundIncomeTypes
        dc.SchoolID = New Utilities.GetUser().SchoolID
        Dim dt As Data.School.FundIncomeTypes()
        dt = Data.School.FundIncomeTypes.Search(dc)

        grd.DataSource = dt
        grd.DataBind()
    End Sub
    Private Sub clear()
        ' Emptying hdnID returns the form to insert mode.
        hdnID.Value = ""
        txtType.Text = ""
        txtType.Focus()

    End Sub
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim dt As New Data.School.FundIncomeTypes
        dt.SchoolID = New Utilities.GetUser().SchoolID
        Dim str As New StringFunctions

        If hdnID.Value.Length > 0 Then
            dt.TypeID = hdnID.Value
        Else
            ' A new TypeID is generated only when no existing ID is being edited.
            Dim gen As GenerateID
            gen = New GenerateID("IT", "", "FundIncomeTypes", "TypeID", 3, 4)
            dt.TypeID = gen.getID(2, "velveria")
        End If
        dt.Type = txtType.Text
        ' This repeats the test above, and hdnID does not change in between. So a generated ID
        ' always leads to Insert and a held ID always leads to Update.
        If hdnID.Value.Length <= 0 Then
            dt.Insert()
        Else
            dt.Update()
        End If
        Utilities.Alert.Show("Saved Successfully")
        clear()
        fillData()

    End Sub
    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim dt As Data.School.FundIncomeTypes
        Dim sc As String = New Utilities.GetUser().SchoolID

        ' The row's first data key is taken as the TypeID to delete.
        Dim ID As String = grd.DataKeys(e.RowIndex).Values(0).ToString

        dt = Data.School.FundIncomeTypes.Get(ID, sc)
        dt.Delete()
        ' If the deleted type was open for editing, the form is cleared so a later Save does not
        ' update a deleted row.
        If hdnID.Value = ID Then
            clear()
        End If

        fillData()
    End Sub

    
    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        grd.PageIndex = e.NewPageIndex
        ' The grid is rebound so it shows the rows of the new page index.
        fillData()
    End Sub
End Class
