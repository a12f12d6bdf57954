' Lets a user list, add, edit and delete scholarships for their own school. On first load
' Page_Load binds the grid and, when an ID query value is present, loads that record into the
' form; hdnID then carries the record's key across postbacks. btnSave_Click inserts when hdnID is
' empty and updates otherwise, then clears the form. Save and delete both rebind the grid.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes

Public Class myFinance_Setups_Scholarships
    Inherits Utilities.BasePage

    Protected ScriptManager1 As System.Web.UI.ScriptManager
    Protected hdnID As HiddenField
    Protected lbTable As Label
    Protected lblinform As Label
    Protected lblName As Label
    Protected txtName As TextBox
    Protected RequiredFieldValidator2 As RequiredFieldValidator
    Protected lblSponsor As Label
    Protected txtSponsor As TextBox
    Protected RequiredFieldValidator3 As RequiredFieldValidator
    Protected lblSponsorAddress As Label
    Protected txtSponsorAddress As TextBox
    Protected lblDescr As Label
    Protected txtDescr As TextBox
    Protected btnSave As Button
    Protected grd As GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            FillData()
            ' A missing ID query value renders an empty form; a failure while loading the record
            ' is reported and saving is disabled so that the form cannot be stored as a new record.
            Try
                Dim id As String = Request.QueryString("ID")
                If Not String.IsNullOrEmpty(id) Then
                    getDetail(id)
                End If
            Catch
                btnSave.Enabled = False
                Utilities.Alert.Show("The scholarship could not be loaded.")
            End Try
            txtName.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Get takes both the ID and the user's SchoolID, so only records for that school load; putting
    ''' ScholarshipID in hdnID makes the next save an update.
    ''' </summary>
    Private Sub getDetail(ID As String)
        Dim SchID As String = New Utilities.GetUser().SchoolID

        Dim obj As Data.School.Scholarships = Data.School.Scholarships.Get(ID, SchID)
        txtName.Text = obj.Name
        txtSponsor.Text = obj.Sponsor
        txtSponsorAddress.Text = obj.SponsorAddress
        txtDescr.Text = obj.Descr

        hdnID.Value = obj.ScholarshipID
    End Sub

    Protected Sub btnSave_Click(sender As Object, e As EventArgs)
        Dim obj As New Data.School.Scholarships
        obj.SchoolID = New Utilities.GetUser().SchoolID
        Dim sobj As New Utilities.StringFunctions
        ' An empty hdnID means a new record, so a fresh key is generated here.
        If hdnID.Value.Length > 0 Then
            obj.ScholarshipID = hdnID.Value
        Else
            Dim GenerateID As New Utilities.GenerateID("SR", "", "Scholarships", "ScholarshipID", 3, 4)
            obj.ScholarshipID = GenerateID.getID(2, "velveria")

        End If
        obj.Name = txtName.Text
        obj.Sponsor = txtSponsor.Text
        obj.SponsorAddress = txtSponsorAddress.Text
        obj.Descr = txtDescr.Text
        ' Repeats the hdnID test above, so a generated key always pairs with Insert and a kept key
        ' with Update.
        If hdnID.Value.Length <= 0 Then
            obj.Insert()
        Else
            obj.Update()
        End If
        Utilities.Alert.Show("Saved Successfully")
        ' clear empties hdnID, so the next save starts a new record.
        clear()
        FillData()
    End Sub

    Protected Sub grd_Delete(sender As Object, e As GridViewDeleteEventArgs)
        Dim SchID As String = New Utilities.GetUser().SchoolID
        ' The key comes from the grid's DataKeys for the row whose delete was clicked.
        Dim id As String = grd.DataKeys(e.RowIndex).Values(0).ToString()

        Dim obj As Data.School.Scholarships = Data.School.Scholarships.Get(id, SchID)
        obj.Delete()
        ' If the deleted record is open in the form, clearing hdnID keeps a later save from
        ' updating a row that no longer exists.
        If hdnID.Value = id Then
            clear()
        End If

        FillData()
    End Sub

    Private Sub FillData()

        ' The search object carries only SchoolID, so the school is the only criterion passed to
        ' Search.
        Dim obj As New Data.School.Scholarships
        obj.SchoolID = New Utilities.GetUser().SchoolID
        Dim coll(-1) As Data.School.Scholarships
        coll = Data.School.Scholarships.Search(obj)

        grd.DataSource = coll
        grd.DataBind()
    End Sub

    Private Sub clear()
        hdnID.Value = ""

        txtName.Text = ""
        txtDescr.Text = ""
        txtSponsor.Text = ""
        txtSponsorAddress.Text = ""
        txtName.Focus()
    End Sub

    ''' <summary>
    ''' On mouseover a data row stores its current background in a custom property, and on mouseout
    ''' it restores it; header and footer rows get no highlight.
    ''' </summary>
    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As GridViewRowEventArgs)

        If e.Row.RowType = DataControlRowType.DataRow Then

            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")

            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")

        End If

    End Sub
End Class
