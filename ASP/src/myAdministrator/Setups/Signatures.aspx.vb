' Manages signature records for the user's school: it lists them in a grid and edits one at a time
' in a form, with an optional uploaded image. The hidden ID field holds the state the handlers
' share. An empty ID makes save insert a new record, and a filled ID makes it update that record.
' getDetail fills the ID, and clear or a finished save empties it. The logo buttons only show or
' hide the upload controls, and the upload itself goes through save.
Imports VelveRia.Classes.Utilities.Alert
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes
Imports System.Web
Imports System.Web.SessionState

Partial Public Class myAdministrator_Setups_Signatures
    Inherits Utilities.BasePage
    Implements IRequiresSessionState
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            fillData()
            ' Errors from loading the record are swallowed, so an unknown ID still renders the
            ' page with an empty form.
            Try
                Dim ID As String = Request.QueryString("ID")
                ' With no ID, or an empty one, in the query string the form is left blank.
                If ID IsNot Nothing AndAlso ID.Length > 0 Then
                    getDetail(ID)
                End If
            Catch

            End Try
            txtTitle.Focus()
        End If
    End Sub

    Private Sub getDetail(ByVal ID As String)
        Dim schoolID As String = New Utilities.GetUser().SchoolID
        Dim sign As Signatures = Signatures.Get(ID, schoolID)
        txtTitle.Text = sign.Title
        txtDesc.Text = sign.Descr
        ' The flag is lowercased so that it matches the radio list's "true" and "false" values,
        ' the same ones clear uses.
        radTermReport.SelectedValue = sign.TerminalReport.ToString().ToLower()
        ' Setting the hidden ID here means that any later save of this form updates this record
        ' instead of inserting a new one.
        hdnID.Value = sign.SignID
        If sign.Signature.Length > 0 Then
            imgLogo.ImageUrl = "ShowSignature.aspx?ID=" & ID
        Else
            imgLogo.ImageUrl = "../../images/nologo.jpg"
            btnEdit.Text = "Set Logo"
        End If
    End Sub

    Private Function save() As String
        Dim SignID As String = ""
        Dim sign As New Signatures
        sign.SchoolID = New Utilities.GetUser().SchoolID
        Dim strF As New Utilities.StringFunctions
        If hdnID.Value.Length > 0 Then
            sign.SignID = hdnID.Value
            ' For an edit, the object is replaced by the stored record, so the stored signature
            ' image survives when no new file is uploaded.
            sign = Signatures.Get(hdnID.Value, sign.SchoolID)
        Else
            Dim gen As New Utilities.GenerateID("SIG", "", "Signatures", "SignID", 4, 5)
            sign.SignID = gen.getID(2, "velveria")
        End If
        sign.Title = txtTitle.Text
        sign.Descr = txtDesc.Text
        sign.TerminalReport = Convert.ToBoolean(radTermReport.SelectedValue())
        ' The image and its content type are replaced only when a file was posted.
        If logoUpload.HasFile Then
            Dim img As New Utilities.Services.LogoUtil
            sign.Signature = img.Thumbnail(logoUpload)
            sign.ContentType = logoUpload.PostedFile.ContentType
        End If
        SignID = sign.SignID
        ' The same hidden-ID test that chose between loading and generating also chooses between
        ' Update and Insert.
        If hdnID.Value.Length <= 0 Then
            sign.Insert()
        Else
            sign.Update()
        End If
        ' The returned ID is the one that was saved, and btnLoad_Click uses it to reload the form.
        Return SignID
    End Function

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim result As String = save()
        If result.Length > 0 Then
            Show("Saved Successfully")
            ' The form is cleared after a save, so the next save starts a new record.
            clear()
            fillData()
        Else
            Show("Save Error!")
        End If
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim schoolID As String = New Utilities.GetUser().SchoolID
        ' The first data key of the clicked row is the signature ID.
        Dim ID As String = grd.DataKeys(e.RowIndex).Values(0).ToString()
        Dim sign As Signatures = Signatures.Get(ID, schoolID)
        sign.Delete()
        ' If the deleted record is the one open in the form, the form is cleared so that a later
        ' save does not update a record that no longer exists.
        If hdnID.Value = ID Then
            clear()
        End If
        fillData()
    End Sub

    Private Sub fillData()
        Dim sign As New Signatures
        sign.SchoolID = New Utilities.GetUser().SchoolID
        Dim signs As Signatures() = Signatures.Search(sign)
        grd.DataSource = signs
        grd.DataBind()
    End Sub

    Private Sub clear()
        ' Emptying the hidden ID switches the next save to an insert.
        hdnID.Value = ""
        txtTitle.Text = ""
        txtDesc.Text = ""
        radTermReport.SelectedValue = "true"
        imgLogo.ImageUrl = "../../images/nologo.jpg"
        btnEdit.Text = "Set Logo"
        txtTitle.Focus()
    End Sub

    Protected Sub btnLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If logoUpload.HasFile Then
            ' The whole form is saved along with the image. For a new record this inserts it, and
            ' getDetail then fills the hidden ID so that later saves update it.
            Dim result As String = save()
            If result.Length > 0 Then
                btnLoad.Visible = False
                logoUpload.Visible = False
                btnCanLogo.Visible = False
                getDetail(result)
            End If
        End If
    End Sub

    Protected Sub btnCanLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        btnEdit.Text = "Set Logo"
        btnLoad.Visible = False
        logoUpload.Visible = False
        btnCanLogo.Visible = False
        ' The stored image is shown again only when a record is open, otherwise the placeholder is
        ' used.
        If hdnID.Value.Length > 0 Then
            imgLogo.ImageUrl = "ShowSignature.aspx?ID=" & hdnID.Value
        Else
            imgLogo.ImageUrl = "../../images/nologo.jpg"
        End If
    End Sub

    Protected Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' These controls stay visible until btnLoad_Click or btnCanLogo_Click hides them again.
        logoUpload.Visible = True
        btnLoad.Visible = True
        btnCanLogo.Visible = True
        logoUpload.Focus()
    End Sub
End Class
