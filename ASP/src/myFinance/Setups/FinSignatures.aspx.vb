' Edits a school's finance signature settings: title, notes, an on-bill flag and a signature
' image. The image and its content type are staged in Utilities.RecieptTemplate.PreviewPic and
' ContentType. They are filled from the database on first load or from an upload, and emptied by
' Clear. Save writes whatever is staged there, together with the form fields.
Imports VelveRia.Classes
Imports VelveRia.Classes.Data.School

Partial Class myFinance_Setups_FinSignatures
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            ' Any failure while loading is swallowed, leaving the form at its defaults.
            Try
                getDetail()

            Catch

            End Try
        End If

    End Sub

    Private Sub getDetail()
        Dim sGuid As String = (New Utilities.GetUser).SchoolID
        Dim fin As FinSignatures = FinSignatures.Get(sGuid)
        txtTitle.Text = fin.Title
        txtNotes.Text = fin.Descr
        ' Sets "true" or "false", so the radio items need those values for btnSave's Boolean.Parse
        ' to read them back.
        radBill.SelectedValue = fin.OnBill.ToString.ToLower
        Utilities.RecieptTemplate.PreviewPic = fin.Signature
        Utilities.RecieptTemplate.ContentType = fin.ContentType
        ' A stored signature hides the file picker and disables upload until Clear is used.
        If fin.Signature.Length > 0 Then
            fupmain.Visible = False
            imgPreview.ImageUrl = "showSignPreview.aspx?type=db"
            btnUpload.Enabled = False
        End If

    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sGuid As String = (New Utilities.GetUser).SchoolID
        Dim fin As New FinSignatures
        fin.SchoolID = sGuid
        fin.Title = txtTitle.Text
        fin.Descr = txtNotes.Text
        fin.OnBill = Boolean.Parse(radBill.SelectedValue)
        fin.Signature = Utilities.RecieptTemplate.PreviewPic
        fin.ContentType = Utilities.RecieptTemplate.ContentType
        ' Update is tried first; if it throws, the record is inserted instead.
        Try
            fin.Update()
        Catch
            fin.Insert()
        End Try
        
    End Sub

    Protected Sub btnUpload_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.fupmain.HasFile Then
            Dim lu As New Utilities.Services.LogoUtil
            Utilities.RecieptTemplate.PreviewPic = lu.Thumbnail(Me.fupmain)
            Utilities.RecieptTemplate.ContentType = fupmain.PostedFile.ContentType
            fupmain.Visible = False
            imgPreview.ImageUrl = "showSignPreview.aspx?type=Main"
            btnUpload.Enabled = False
        End If

    End Sub

    Protected Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Utilities.RecieptTemplate.PreviewPic = Nothing
        Utilities.RecieptTemplate.ContentType = Nothing
        ' After Clear, a save stores the record with no signature or content type.
        imgPreview.ImageUrl = Nothing
        fupmain.Visible = True
        btnUpload.Enabled = True

    End Sub

End Class
