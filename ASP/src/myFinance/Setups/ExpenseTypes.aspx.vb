' Maintains a school's expense types on one page: a single text box is used both to add and to
' edit, and a paged grid lists the types and lets them be deleted. The page loads the grid on
' first view and pre-fills the form when the query string has an ID. The hidden field hdnID holds
' the ID under edit: it is empty while adding, and clear resets it. Every read and write passes
' the current user's SchoolID.
Imports VelveRia.Classes
Imports System.Web.UI.WebControls

Partial Public Class myFinance_Setups_ExpenseTypes
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

#Region "Methods"

    ''' <summary>
    ''' Looks up the expense type by ID within the current user's school, then copies its name into
    ''' the form and its ID into hdnID, so the next save is an update.
    ''' </summary>
    Private Sub getDetail(ByVal ID As String)
        Dim sch As String = (New VelveRia.Classes.Utilities.GetUser).SchoolID
        Dim sh As Data.School.ExpenseTypes = Data.School.ExpenseTypes.Get(ID, sch)
        txtType.Text = sh.ExpenseType
        hdnID.Value = sh.ExpenseTypeID
    End Sub

    Private Sub fillData()
        Dim param As New Data.School.ExpenseTypes
        param.SchoolID = (New VelveRia.Classes.Utilities.GetUser).SchoolID

        ' Search returns the rows that match the parameter object, where only SchoolID is set, and
        ' binds them to the grid on its current page index.
        Dim List() As Data.School.ExpenseTypes = Data.School.ExpenseTypes.Search(param)
        grd.DataSource = List
        grd.DataBind()
    End Sub

    ''' <summary>
    ''' Emptying hdnID sends the next save down the insert path.
    ''' </summary>
    Private Sub clear()
        hdnID.Value = ""
        txtType.Text = ""
        txtType.Focus()
    End Sub


#End Region

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim rep As New Data.School.ExpenseTypes
        rep.SchoolID = (New VelveRia.Classes.Utilities.GetUser).SchoolID
        ' A non-empty hdnID means edit. The record is fetched again by that ID for this school,
        ' and if it is missing or its ID differs, ignoring case, the form resets and nothing is
        ' saved.
        If hdnID.Value.Length > 0 Then
            Dim existing As Data.School.ExpenseTypes = Data.School.ExpenseTypes.Get(hdnID.Value, rep.SchoolID)
            If existing Is Nothing OrElse Not String.Equals(existing.ExpenseTypeID, hdnID.Value, StringComparison.OrdinalIgnoreCase) Then
                clear()
                fillData()
                Exit Sub
            End If
            rep.ExpenseTypeID = existing.ExpenseTypeID
        Else
            ' New IDs come from GenerateID, which is used with the "ET" prefix and the
            ' ExpenseTypes table's ExpenseTypeID column.
            Dim autonum As New VelveRia.Classes.Utilities.GenerateID("ET", "", "ExpenseTypes", "ExpenseTypeID", 3, 4)
            rep.ExpenseTypeID = autonum.getID(2, "myfinance")
        End If
        rep.ExpenseType = txtType.Text

            ' The branch is chosen again from hdnID, which has not changed since the check above;
            ' clear runs only afterwards.
            If hdnID.Value.Length <= 0 Then
                rep.Insert()
            Else
                rep.Update()
            End If

            Utilities.Alert.Show("Saved Successfully")
            clear()
            fillData()
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim sch As String = (New VelveRia.Classes.Utilities.GetUser).SchoolID
        ' The row's key comes from the grid's DataKeys at the clicked row index, not from the
        ' visible cells.
        Dim sID As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Dim del As Data.School.ExpenseTypes = Data.School.ExpenseTypes.Get(sID, sch)
        del.Delete()
        ' If the row being edited is deleted, the form is cleared so that a later save does not
        ' try to update a record that is gone.
        If hdnID.Value = sID Then
            clear()
        End If
        fillData()
    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The new page index must be set before rebinding; otherwise the grid redraws the old
        ' page.
        grd.PageIndex = e.NewPageIndex
        fillData()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' Saves the row's current background colour before highlighting it, so onmouseout can
            ' restore it.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Runs only on the first request; on postbacks, the button and grid handlers rebind the
        ' data themselves.
        If Not IsPostBack Then
            fillData()
            Try
                Dim keyValue As String = Request.QueryString("ID")
                ' A missing or empty ID leaves the form blank, ready to add.
                If keyValue IsNot Nothing AndAlso keyValue.Length > 0 Then
                    getDetail(keyValue)
                End If
            Catch

            End Try
            txtType.Focus()
        End If

    End Sub

End Class
