' Admin page for term report templates: it lists them in a grid, loads one into the form when an
' ID arrives on the query string, and saves, deletes or attaches a preview thumbnail. The uploaded
' picture and its content type are kept on Utilities.RecieptTemplate from the upload postback
' until btnSave_Click reads them. So an upload must come before save to attach a new picture, and
' clear resets that held state. hdnID tells an edit from a new record.
Imports VelveRia.Classes

Partial Public Class iAdmin_Templates_TermTemplates
    Inherits Utilities.BasePage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            fillData()
            Try
                ' An ID that is missing or cannot be loaded is swallowed by the empty Catch,
                ' leaving a blank form.
                Dim ID As String = Request.QueryString("ID")
                If Not String.IsNullOrEmpty(ID) Then
                    getDetail(ID)
                End If
            Catch
            End Try
            Me.txtName.Focus()
        End If
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim template As New Data.School.TermRepTemplates

        ' hdnID is filled only by getDetail, so an empty value means a new template that needs a
        ' generated ID.
        If hdnID.Value.Length > 0 Then
            template.Id = hdnID.Value
        Else
            Dim generator As New Utilities.GenerateID("TRT", "", "TermRepTemplates", "ID", 4, 5)
            template.Id = generator.getID(2, "velveria")
        End If
        template.Name = Me.txtName.Text
        template.Path = Me.txtPath.Text
        template.BulkPath = Me.txtBulkPath.Text
        ' When editing with no new upload, the stored picture and content type are copied forward
        ' so saving does not blank them.
        If Utilities.RecieptTemplate.PreviewPic Is Nothing AndAlso hdnID.Value.Length > 0 Then
            Dim existing As Data.School.TermRepTemplates = Data.School.TermRepTemplates.Get(hdnID.Value)
            template.PreviewPic = existing.PreviewPic
            template.ContentType = existing.ContentType
        Else
            template.PreviewPic = Utilities.RecieptTemplate.PreviewPic
            template.ContentType = Utilities.RecieptTemplate.ContentType
        End If
        template.Notes = Me.txtNotes.Text

        ' Any exception from Update leads to an Insert, which is how new records get stored.
        Try
            template.Update()
        Catch
            template.Insert()
        End Try

        ' Clearing also drops the held picture, so the next save starts as a new template with no
        ' preview.
        clear()
        fillData()
    End Sub

    Protected Sub btnUpload_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Uploads only take effect for a template already loaded into the form.
        If hdnID.Value.Length > 0 AndAlso fupmain.HasFile Then
            Dim template As Data.School.TermRepTemplates = Data.School.TermRepTemplates.Get(hdnID.Value)
            Dim logoUtil As New Utilities.Services.LogoUtil
            Utilities.RecieptTemplate.PreviewPic = logoUtil.Thumbnail(Me.fupmain)
            Utilities.RecieptTemplate.ContentType = fupmain.PostedFile.ContentType
            fupmain.Visible = False
            imgPreview.ImageUrl = "../Receipts/showTemplatePreview.aspx?source=notdb&type=Main"
            btnUpload.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only the upload controls are reset; the held picture stays and a later save still uses it.
    ''' </summary>
    Protected Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        imgPreview.ImageUrl = Nothing
        fupmain.Visible = True
        btnUpload.Enabled = True
    End Sub

    Protected Sub grdTemplates_RowDeleting(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Try
            ' The first data key of the row is the template ID; failure in lookup or delete shows
            ' an alert, and the grid is rebound either way.
            Dim ID As String = grdTemplates.DataKeys(e.RowIndex).Values(0).ToString
            Dim template As Data.School.TermRepTemplates = Data.School.TermRepTemplates.Get(ID)
            template.Delete()
        Catch
            Utilities.Alert.Show("The template could not be deleted.")
        End Try
        fillData()
    End Sub

#Region "Methods"

    Private Sub fillData()
        Dim templates As Data.School.TermRepTemplates() = Data.School.TermRepTemplates.Search
        Me.grdTemplates.DataSource = templates
        Me.grdTemplates.DataBind()
    End Sub

    Private Sub getDetail(ByVal ID As String)
        Dim template As Data.School.TermRepTemplates = Data.School.TermRepTemplates.Get(ID)
        txtName.Text = template.Name
        hdnID.Value = template.Id
        txtPath.Text = template.Path
        txtNotes.Text = template.Notes
        txtBulkPath.Text = template.BulkPath

        ' A stored picture hides the upload controls until the form is cleared.
        If template.PreviewPic.Length > 0 Then
            fupmain.Visible = False
            btnUpload.Enabled = False
        End If

    End Sub

    Private Sub clear()
        hdnID.Value = ""
        txtName.Text = ""
        txtPath.Text = ""
        txtBulkPath.Text = ""
        txtNotes.Text = ""
        txtName.Focus()
        Utilities.RecieptTemplate.PreviewPic = Nothing
        Utilities.RecieptTemplate.ContentType = Nothing
        btnUpload.Enabled = True
        fupmain.Visible = True
        imgPreview.ImageUrl = Nothing
    End Sub
#End Region
End Class
