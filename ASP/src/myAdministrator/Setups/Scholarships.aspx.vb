' Keeps one school's scholarship records on a single page, with a grid that lists them and a form
' that adds or edits one. On first load the grid is filled, and if the query string carries an ID,
' that record is loaded into the form. The hidden field hdnID holds the key of the record being
' edited: when it is empty, saving inserts a record with a generated ID, and when it is set,
' saving updates that record. Save and delete both clear or refill the form and rebind the grid,
' and every read and write uses the current user's SchoolID.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Data.SqlClient
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes

Partial Public Class myAdministrator_Setups_Scholarships
    Inherits BasePage

    ''' <summary>
    ''' Only the first request fills the grid and form, because on postbacks the controls keep their
    ''' posted values and reloading would overwrite the user's edits.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
        If Not IsPostBack Then
            fillData()

            'if user came to edit the record
            Try
                Dim ID As String = Request.QueryString("ID")
                ' A missing or empty ID leaves a blank add form; only a non-empty ID reaches
                ' getDetail.
                If ID IsNot Nothing AndAlso ID.Length > 0 Then
                    'populate user information
                    getDetail(ID)
                End If
            Catch
                ' hdnID is set only at the end of getDetail, so a failed load can leave it empty
                ' with partial fields; disabling save stops that form from being inserted as a new
                ' record.
                btnSave.Enabled = False
                Alert.Show("The scholarship could not be loaded.")
            End Try
            txtName.Focus()
        End If
    End Sub

    Private Sub getDetail(ByVal ID As String)
        Dim SchoolID As String = New GetUser().SchoolID
        Dim sch As Scholarships = Scholarships.Get(ID, SchoolID)

        txtName.Text = sch.Name
        txtSponsor.Text = sch.Sponsor
        txtSponsorAddress.Text = sch.SponsorAddress
        txtDescr.Text = sch.Descr

        ' Assigned last, so hdnID becomes non-empty only after every field has loaded, which
        ' switches btnSave_Click to update mode.
        hdnID.Value = sch.ScholarshipID
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim sch As New Scholarships()
        sch.SchoolID = New GetUser().SchoolID
        Dim strF As New StringFunctions()

        ' A non-empty hdnID means edit mode; the same test at the Update/Insert choice below must
        ' stay in step with this one.
        If hdnID.Value.Length > 0 Then
            sch.ScholarshipID = hdnID.Value
        Else
            'generate ScholarshipID if Add Mode
            Dim gen As New GenerateID("SR", "", "Scholarships", "ScholarshipID", 3, 4)
            sch.ScholarshipID = gen.getID(2, "velveria")
        End If
        sch.Name = txtName.Text
        sch.Sponsor = txtSponsor.Text
        sch.SponsorAddress = txtSponsorAddress.Text
        sch.Descr = txtDescr.Text

        If hdnID.Value.Length > 0 Then
            sch.Update()
        Else
            sch.Insert()
        End If

        Alert.Show("Saved Successfully")

        ' Clearing empties hdnID, so the next save inserts a new record instead of updating this
        ' one again.
        clear()
        fillData()
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs)
        Dim SchoolID As String = New GetUser().SchoolID
        ' The key comes from the first DataKeys value of the clicked row and is looked up with the
        ' user's SchoolID before deleting.
        Dim key As String = grd.DataKeys(e.RowIndex).Values(0).ToString()

        Dim sch As Scholarships = Scholarships.Get(key, SchoolID)
        sch.Delete()
        ' If the deleted record is the one open in the form, the form is cleared so a later save
        ' does not update a removed record.
        If hdnID.Value = key Then
            clear()
        End If

        fillData()
    End Sub

    Private Sub fillData()
        Dim dbc As New Scholarships()
        dbc.SchoolID = New GetUser().SchoolID

        ' Only SchoolID is set on the criteria object passed to Search.
        Dim CInfo As Scholarships() = Scholarships.Search(dbc)
        grd.DataSource = CInfo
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

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then

            ' The row's current background is stored on the element so the onmouseout handler can
            ' restore it.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")

            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")

        End If

    End Sub
End Class
