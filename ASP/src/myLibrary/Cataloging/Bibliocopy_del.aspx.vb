' Code-behind for the page that confirms deleting one copy. The copy is identified by BCode and
' BibID from the query string, and both are kept in hidden fields across postbacks. getCopyDetail
' refuses a copy whose status is "out"; otherwise it shows the barcode and reveals the Yes/Cancel
' panel. btnYes_Click deletes the copy and returns to ViewBib.
Imports VelveRia.Classes

Public Class myLibrary_Cataloging_Bibliocopy_del
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnBibID As System.Web.UI.WebControls.HiddenField
    Protected hdnBarcodeNm As System.Web.UI.WebControls.HiddenField
    Protected lblMess As System.Web.UI.WebControls.Label
    Protected btnYes As System.Web.UI.WebControls.Button
    Protected btnCancel As System.Web.UI.WebControls.Button
    Protected pnlButtons As System.Web.UI.WebControls.Panel

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            hdnBarcodeNm.Value = Request.QueryString("BCode")
            hdnBibID.Value = Request.QueryString("BibID")
            getCopyDetail(hdnBarcodeNm.Value)
        End If
    End Sub

    Protected Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Response.Redirect("ViewBib.aspx?BibID=" & hdnBibID.Value)
    End Sub

    ''' <summary>
    ''' Works only from the hidden fields, so it relies on Page_Load having filled them on the first
    ''' request.
    ''' </summary>
    Protected Sub btnYes_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim bibCopy As New Data.Library.BiblioCopy
        With bibCopy
            .BibID = hdnBibID.Value
            .BarcodeNm = hdnBarcodeNm.Value
            Try
                ' The delete is keyed by both the bib ID and the barcode.
                .Delete()
                Response.Redirect("ViewBib.aspx?BibID=" & hdnBibID.Value)
            Catch ex As Exception When Not TypeOf ex Is System.Threading.ThreadAbortException
                lblMess.Text = "Could not delete copy. Please try again."
            End Try

        End With
    End Sub

    Private Sub getCopyDetail(ByVal barcodeNm As String)
        Dim bibCopy As Data.Library.BiblioCopy = Data.Library.BiblioCopy.Get(barcodeNm)
        If bibCopy.StatusCode = "out" Then
            ' BibID is URL-encoded for the query string and then attribute-encoded for the href,
            ' so it stays intact inside the link.
            lblMess.Text = "Could not delete copy. A copy must be checked in before it can be deleted.!" & Environment.NewLine & _
             "<p>&nbsp;</p><center><a href='ViewBib.aspx?BibID=" & System.Web.HttpUtility.HtmlAttributeEncode(System.Web.HttpUtility.UrlEncode(hdnBibID.Value)) & "'>Return to bibliography Information</a></center>"
        Else
            lblMess.Text = "You are about to Delete Bibliography with barcode No: " & System.Web.HttpUtility.HtmlEncode(bibCopy.BarcodeNm) & ". </br>Are you sure?"
            ' This method makes the panel visible only in this branch, so a copy with status "out"
            ' is offered just the return link.
            pnlButtons.Visible = True
        End If
    End Sub
End Class
