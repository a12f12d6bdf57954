' Runs an admin page for creating, editing and deleting receipt templates, each with a main and an
' itemized preview image. Page_Load fills the grid and, when an ID query value is given, loads
' that template into the form through getDetail. Upload and clear handlers put picture bytes and
' content types into RecieptTemplate. btnSave_Click reads those values back, on a later postback,
' together with the text fields and hdnID. After a save or a delete, the grid is rebound, so it
' shows the stored rows again.
Imports VelveRia.Classes.Data
Imports NPOI.SS.Formula
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Utilities.Services
Imports System.Web.UI.WebControls

Partial Class iAdmin_Receipts_Default
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            fillData()
            ' Any exception from getDetail, such as an unknown ID or a template without a preview,
            ' is swallowed here, so the form may be left partly filled.
            Try
                Dim ID As String = Request.QueryString("ID")
                If Not String.IsNullOrEmpty(ID) Then
                    getDetail(ID)
                End If
               
            Catch ex As Exception

            End Try
            txtName.Focus()
        End If

    End Sub
    Private Sub fillData()
        ' Rebinds the grid with every template from Search; it is called on first load and after
        ' each save or delete.
        Dim objs As VelveRia.Classes.Data.School.RecieptTemplates() = VelveRia.Classes.Data.School.RecieptTemplates.Search()
        grdTemplates.DataSource = objs
        grdTemplates.DataBind()
    End Sub
    Private Sub clear()
        ' Emptying hdnID makes the next save generate a new ID rather than reuse the edited one;
        ' radFees keeps its last selection.
        hdnID.Value = ""
        txtName.Text = ""
        txtPath.Text = ""
        txtitemizedPath.Text = ""
    
        txtDimension.Text = ""
        txtNotes.Text = ""
        txtName.Focus()

        RecieptTemplate.PreviewPic = Nothing
        RecieptTemplate.ContentType = Nothing

        RecieptTemplate.ItemizePreviewdPic = Nothing
        RecieptTemplate.ItemizedContentType = Nothing


        btnItemizedUpload.Enabled = True
        btnUpload.Enabled = True

        fupmain.Visible = True
        fupItemized.Visible = True

        imgPreview.ImageUrl = Nothing
        imgItemizedPreview.ImageUrl = Nothing



    End Sub
    ''' <summary>
    ''' Fills the form and RecieptTemplate from the stored row, so saving without a new upload
    ''' writes the same pictures back.
    ''' </summary>
    Private Sub getDetail(ByVal ID As String)
        Dim objs As VelveRia.Classes.Data.School.RecieptTemplates = VelveRia.Classes.Data.School.RecieptTemplates.Get(ID)

        txtName.Text = objs.Name

        hdnID.Value = objs.Id
        txtPath.Text = objs.Path
        txtitemizedPath.Text = objs.ItemizedPath
       
        txtDimension.Text = objs.Dimension
        txtNotes.Text = objs.Notes
        ' ForFees True becomes "True" and then "true", matching the radio value that Boolean.Parse
        ' turns back into True on save.
        radFees.SelectedValue = objs.ForFees.ToString.ToLower

        RecieptTemplate.PreviewPic = objs.PreviewPic
        RecieptTemplate.ContentType = objs.ContentType

        RecieptTemplate.ItemizePreviewdPic = objs.ItemizePreviewdPic
        RecieptTemplate.ItemizedContentType = objs.ItemizedContentType


        ' A stored picture is shown through the db source with this ID, and its upload control
        ' stays hidden until Clear is pressed.
        If objs.PreviewPic.Length > 0 Then
            fupmain.Visible = False
            imgPreview.ImageUrl = "showTemplatePreview.aspx?source=db&type=Main&ID=" & ID
            btnUpload.Enabled = False
        End If

        If objs.ItemizePreviewdPic.Length > 0 Then
            fupItemized.Visible = False
            imgItemizedPreview.ImageUrl = "showTemplatePreview.aspx?source=db&type=Itemized&ID=" & ID
            btnItemizedUpload.Enabled = False


        End If

    End Sub
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)


        Dim objs As New VelveRia.Classes.Data.School.RecieptTemplates

        ' A non-empty hdnID means a loaded template is being edited; otherwise a fresh key is
        ' generated.
        If hdnID.Value.Length > 0 Then
            objs.Id = hdnID.Value
        Else
            Dim keyGen As New GenerateID("RTT", "", "RecieptTemplates", "ID", 4, 5)
            objs.Id = keyGen.getID(2, "velveria")
        End If

        objs.Name = txtName.Text
        objs.Path = txtPath.Text
        objs.ItemizedPath = txtitemizedPath.Text
        objs.PreviewPic = RecieptTemplate.PreviewPic
        objs.ContentType = RecieptTemplate.ContentType
        objs.ItemizePreviewdPic = RecieptTemplate.ItemizePreviewdPic
        objs.ItemizedContentType = RecieptTemplate.ItemizedContentType

        objs.Dimension = txtDimension.Text
        objs.Notes = txtNotes.Text
        objs.ForFees = Boolean.Parse(radFees.SelectedValue)

        ' Any failure of Update, not only a missing row, falls through to Insert.
        Try
            objs.Update()
        Catch
            objs.Insert()
        End Try
        clear()
        fillData()
    End Sub

    Protected Sub btnUpload_Click(ByVal sender As Object, ByVal e As EventArgs)
        If fupmain.HasFile Then
            Dim logoUtil As New LogoUtil

            ' The thumbnail is only kept in RecieptTemplate until Save; the notdb preview URL
            ' shows this unsaved image.
            RecieptTemplate.PreviewPic = logoUtil.Thumbnail(fupmain)
            RecieptTemplate.ContentType = fupmain.PostedFile.ContentType
            fupmain.Visible = False
            imgPreview.ImageUrl = "showTemplatePreview.aspx?source=notdb&type=Main"
            btnUpload.Enabled = False
        End If
    End Sub

    Protected Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Resets only the main picture; the itemized picture and the text fields are left as they
        ' are.
        RecieptTemplate.PreviewPic = Nothing
        RecieptTemplate.ContentType = Nothing
        imgPreview.ImageUrl = Nothing
        fupmain.Visible = True
        btnUpload.Enabled = True


    End Sub

    Protected Sub btnItemizedUpload_Click(ByVal sender As Object, ByVal e As EventArgs)
        If fupItemized.HasFile Then
            Dim logoUtil As New LogoUtil

            ' Mirrors btnUpload_Click for the itemized picture, using the Itemized preview type.
            RecieptTemplate.ItemizePreviewdPic = logoUtil.Thumbnail(fupItemized)
            RecieptTemplate.ItemizedContentType = fupItemized.PostedFile.ContentType
            fupItemized.Visible = False
            imgItemizedPreview.ImageUrl = "showTemplatePreview.aspx?source=notdb&type=Itemized"
            btnItemizedUpload.Enabled = False
        End If
    End Sub

    Protected Sub btnItemizedClear_Click(ByVal sender As Object, ByVal e As EventArgs)

        ' Resets only the itemized picture, so it can be replaced by a new upload.
        RecieptTemplate.ItemizePreviewdPic = Nothing
        RecieptTemplate.ItemizedContentType = Nothing
        imgItemizedPreview.ImageUrl = Nothing


        fupItemized.Visible = True
        btnItemizedUpload.Enabled = True
    End Sub

    Protected Sub grdTemplates_RowDeleting(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs)
        Try
            ' Takes the first data key of the clicked row as the template ID; failures in the
            ' lookup or delete are ignored, and the grid is rebound either way.
            Dim ID As String = grdTemplates.DataKeys(e.RowIndex).Values(0).ToString
            Dim objs As VelveRia.Classes.Data.School.RecieptTemplates

            objs = VelveRia.Classes.Data.School.RecieptTemplates.Get(ID)

            objs.Delete()
        Catch ex As Exception

        End Try
        fillData()
    End Sub
End Class
