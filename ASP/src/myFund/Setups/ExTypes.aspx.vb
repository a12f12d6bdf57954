' Lets a school maintain its list of fund expense types from one form and a grid. On first load
' the grid is filled with the current user's school's types, and an "ID" query value, if given,
' loads that record into the form for editing. The hidden field hdnID carries the ID of the record
' being edited across postbacks: empty means a new record. Save, delete and paging all end by
' rebinding the grid through fillData, so it always reflects the stored data.
Imports VelveRia.Classes
Imports System.Web.UI.WebControls
Imports System.Web.UI

Public Class myFund_Setups_ExTypes
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Empty for a new expense type; otherwise holds the ID of the record loaded for editing, which
    ''' decides between insert and update on save.
    ''' </summary>
    Protected WithEvents hdnID As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents lbTable As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblinform As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lbTitle As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtType As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents btnSave As Global.System.Web.UI.WebControls.Button
    Protected WithEvents grd As Global.System.Web.UI.WebControls.GridView

    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Runs only on the first request; on postbacks the form and grid keep their state and the
        ' event handlers rebind as needed.
        If Not IsPostBack Then
            Call fillData()
            Try
                Dim s As String = Request.QueryString("ID")
                ' A missing or empty "ID" leaves the form blank for a new entry; any exception
                ' from the lookup is caught and has the same result.
                If s IsNot Nothing AndAlso s.Length > 0 Then
                    Call getDetail(s)
                End If
            Catch

            End Try
            Me.txtType.Focus()
        End If
    End Sub

    Private Sub getDetail(ByVal ID As String)
        Dim SchoolID As String = New Utilities.GetUser().SchoolID
        Try
            ' The lookup uses both the ID and the user's school, so only a record of that school
            ' is loaded.
            Dim o As Data.School.FundExpTypes = Data.School.FundExpTypes.Get(ID, SchoolID)
            txtType.Text = o.ExpenseType
            hdnID.Value = o.ExpenseTypeID
        Catch

        End Try
    End Sub

    Private Sub fillData()
        Dim o As New Data.School.FundExpTypes
        o.SchoolID = New Utilities.GetUser().SchoolID
        ' Searches with only SchoolID set on the filter object, giving all expense types of the
        ' user's school.
        Dim arr As Data.School.FundExpTypes() = Data.School.FundExpTypes.Search(o)
        grd.DataSource = arr
        grd.DataBind()
    End Sub

    Private Sub clear()
        ' Clearing hdnID returns the form to "new record" mode for the next save.
        Me.hdnID.Value = ""
        Me.txtType.Text = ""
        Me.txtType.Focus()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim o As New Data.School.FundExpTypes
        o.SchoolID = New Utilities.GetUser().SchoolID
        ' An existing ID is reused for editing; otherwise a new ID is obtained from
        ' Utilities.GenerateID before the insert.
        If hdnID.Value.Length > 0 Then
            o.ExpenseTypeID = hdnID.Value
        Else
            Dim g As New Utilities.GenerateID("FE", "", "FundExpTypes", "ExpenseTypeID", 3, 4)
            o.ExpenseTypeID = g.getID(2, "myfinance")
        End If

        o.ExpenseType = txtType.Text
        ' Same test as above, so a record that got a generated ID is always inserted and a loaded
        ' one is always updated.
        If hdnID.Value.Length <= 0 Then
            o.Insert()
        Else
            o.Update()
        End If
        Utilities.Alert.Show("Saved Successfully")
        Call clear()
        Call fillData()
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim SchoolID As String = New Utilities.GetUser().SchoolID
        ' The grid's first data key of the clicked row is the expense type ID.
        Dim ID As String = grd.DataKeys(e.RowIndex).Values(0).ToString()
        Dim o As Data.School.FundExpTypes = Data.School.FundExpTypes.Get(ID, SchoolID)
        o.Delete()
        ' Resets the form when the deleted record is the one being edited, so hdnID no longer
        ' names the removed record.
        If hdnID.Value = ID Then Call clear()
        Call fillData()
    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The grid does not keep its data source across postbacks, so it must be rebound for the
        ' new page index to show rows.
        grd.PageIndex = e.NewPageIndex
        Call fillData()
    End Sub

End Class
