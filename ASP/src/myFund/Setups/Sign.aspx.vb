' Edits a school's fund signature settings: title, notes, an on-bill flag and a signature image.
' Page_Load fills the form from the stored FundSign only on the first request. The upload and
' clear buttons swap the pending image held in RecieptTemplate. Save writes the form fields and
' that image back.
Imports VelveRia.Classes.Utilities

Public Class myFund_Setups_Sign
    Inherits BasePage

    Protected lbTable As Global.System.Web.UI.WebControls.Label
    Protected lblinform As Global.System.Web.UI.WebControls.Label
    Protected txtTitle As Global.System.Web.UI.WebControls.TextBox
    Protected progidReq As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected imgPreview As Global.System.Web.UI.WebControls.Image
    Protected fupmain As Global.System.Web.UI.WebControls.FileUpload
    Protected btnUpload As Global.System.Web.UI.WebControls.Button
    Protected btnClear As Global.System.Web.UI.WebControls.Button
    Protected Label2 As Global.System.Web.UI.WebControls.Label
    Protected radBill As Global.System.Web.UI.WebControls.RadioButtonList
    Protected txtNotes As Global.System.Web.UI.WebControls.TextBox
    Protected btnSave As Global.System.Web.UI.WebControls.Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            ' An exception during loading is discarded, and the form keeps its default values.
            Try
                getDetail()
            Catch
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Copies the saved image bytes and content type into RecieptTemplate so that Save keeps them
    ''' unless Clear runs; a stored image puts the form into preview mode with upload turned off.
    ''' </summary>
    Private Sub getDetail()
        Dim adm As VelveRia.Classes.Data.School.FundSign = VelveRia.Classes.Data.School.FundSign.Get(New GetUser().SchoolID)
        txtTitle.Text = adm.Title
        txtNotes.Text = adm.Descr
        ' OnBill True becomes 'true', so radBill's items need lowercase 'true' and 'false' values;
        ' btnSave_Click parses the same value back.
        radBill.SelectedValue = adm.OnBill.ToString.ToLower
        RecieptTemplate.PreviewPic = adm.Signature
        RecieptTemplate.ContentType = adm.ContentType
        If adm.Signature.Length > 0 Then
            fupmain.Visible = False
            imgPreview.ImageUrl = "shSign.aspx?type=db"
            btnUpload.Enabled = False
        End If

    End Sub
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim adm As New VelveRia.Classes.Data.School.FundSign
        adm.SchoolID = New GetUser().SchoolID
        adm.Title = txtTitle.Text
        adm.Descr = txtNotes.Text
        adm.OnBill = Boolean.Parse(radBill.SelectedValue)
        adm.Signature = RecieptTemplate.PreviewPic
        adm.ContentType = RecieptTemplate.ContentType

        ' Tries Update first; if it throws for any reason, the same object is inserted instead.
        Try
            adm.Update()
        Catch
            adm.Insert()
        End Try

    End Sub
    ''' <summary>
    ''' Acts only when a file was posted: the thumbnail becomes the pending image and the preview
    ''' reads it from shSign.aspx with type Main.
    ''' </summary>
    Protected Sub btnUpload_Click(ByVal sender As Object, ByVal e As EventArgs)
        If fupmain.HasFile Then
            Dim logo As New VelveRia.Classes.Utilities.Services.LogoUtil
            RecieptTemplate.PreviewPic = logo.Thumbnail(fupmain)
            RecieptTemplate.ContentType = fupmain.PostedFile.ContentType
            fupmain.Visible = False
            imgPreview.ImageUrl = "shSign.aspx?type=Main"
            btnUpload.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Drops the pending image and turns upload back on; a Save after this stores Nothing as the
    ''' signature.
    ''' </summary>
    Protected Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs)
        RecieptTemplate.PreviewPic = Nothing
        RecieptTemplate.ContentType = Nothing
        imgPreview.ImageUrl = Nothing
        fupmain.Visible = True
        btnUpload.Enabled = True
    End Sub
End Class
