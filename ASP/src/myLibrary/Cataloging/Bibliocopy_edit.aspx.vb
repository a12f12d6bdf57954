' Code-behind for editing one copy's barcode, description and status. On the first load it reads
' BCode, BibID and Copyid from the query string and fills the status list. It then loads the copy
' and selects its status; fillCombo must run first so the current status can be found or added. On
' submit it reloads the record by the original barcode held in hdnBarcodeNm, applies the edited
' values and calls Update.
Imports VelveRia.Classes

Public Class myLibrary_Cataloging_Bibliocopy_edit
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnBibID As System.Web.UI.WebControls.HiddenField
    Protected hdnCopyID As System.Web.UI.WebControls.HiddenField
    Protected hdnBarcodeNm As System.Web.UI.WebControls.HiddenField
    Protected txtBarcode As System.Web.UI.WebControls.TextBox
    Protected txtDesc As System.Web.UI.WebControls.TextBox
    Protected dopBibStatus As System.Web.UI.WebControls.DropDownList
    Protected btnSubmit As System.Web.UI.WebControls.Button
    Protected btnCancel As System.Web.UI.WebControls.Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            hdnBarcodeNm.Value = Request.QueryString("BCode")
            hdnBibID.Value = Request.QueryString("BibID")
            hdnCopyID.Value = Request.QueryString("Copyid")
            fillCombo()
            ' Overwrites hdnBibID and hdnCopyID with the stored record's values, replacing what
            ' the query string supplied.
            getCopyDetail(hdnBarcodeNm.Value)
        End If
    End Sub

    Protected Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Response.Redirect("ViewBib.aspx?BibID=" & hdnBibID.Value)
    End Sub

    Protected Sub btnSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If isValidEntry() Then
            ' The lookup uses the barcode saved on the first load, not the text box, so the record
            ' is still found after the barcode is edited.
            Dim bibCopy As Data.Library.BiblioCopy = Data.Library.BiblioCopy.Get(hdnBarcodeNm.Value)
            With bibCopy
                .BarcodeNm = txtBarcode.Text
                .CopyDesc = txtDesc.Text
                .StatusCode = dopBibStatus.SelectedValue
                Try
                    .Update()
                    Response.Redirect("ViewBib.aspx?BibID=" & hdnBibID.Value)
                Catch ex As Exception
                    Utilities.Alert.Show("The copy could not be saved.")
                End Try
            End With

        End If
    End Sub

    Private Sub fillCombo()
        Dim util As New VelveRia.Classes.Utilities.Utils

        ' Only statuses marked changeable are offered, sorted by description.
        Dim sqlText As String = "select code, Description from iLibrary.BiblioStatus Where canChange = 'True' Order By Description"

        util.PopulateCombos(Me.dopBibStatus, sqlText)

    End Sub

    Private Sub getCopyDetail(ByVal barcodeNm As String)
        Dim bibCopy As Data.Library.BiblioCopy = Data.Library.BiblioCopy.Get(barcodeNm)
        With bibCopy
            txtBarcode.Text = .BarcodeNm
            hdnBibID.Value = .BibID
            hdnCopyID.Value = .CopyID.ToString()
            txtDesc.Text = .CopyDesc
            ' A current status that fillCombo did not offer is added as an item so the assignment
            ' below can select it; assigning a value with no matching item throws.
            If dopBibStatus.Items.FindByValue(.StatusCode) Is Nothing Then
                dopBibStatus.Items.Add(New System.Web.UI.WebControls.ListItem(.StatusCode, .StatusCode))
            End If
            dopBibStatus.SelectedValue = .StatusCode
        End With
    End Sub

    Private Function isValidEntry() As Boolean
        ' Only the barcode is required; an empty description is accepted.
        If txtBarcode.Text <> "" Then
            Return True
        End If
        Return False

    End Function
End Class
