' Code-behind for adding a copy to a bibliographic record. Page_Load keeps the BibID from the
' query string in a hidden field. btnSubmit_Click validates the form, builds a BiblioCopy with the
' next copy number and the default status, inserts it, and returns to ViewBib for the same bib.
' The barcode comes from the text box, or from genBarcode when the box is empty.
Imports System.Data.SqlClient
Imports VelveRia.Classes.Data.Library
Imports VelveRia.Classes
Imports VelveRia.Classes.Data.Logic.iLibrary
Imports VelveRia.Classes.Utilities

Public Class myLibrary_Cataloging_Biblio_Copy
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnBibID As System.Web.UI.WebControls.HiddenField
    Protected txtBarcode As System.Web.UI.WebControls.TextBox
    Protected chkGenerate As System.Web.UI.WebControls.CheckBox
    Protected txtDesc As System.Web.UI.WebControls.TextBox
    Protected btnSubmit As System.Web.UI.WebControls.Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            Dim bibIDStr As String = Request.QueryString("BibID")
            Try
                ' The ID is stored in the hidden field so that it survives postbacks; the submit
                ' handler reads it from there, not from the query string.
                hdnBibID.Value = bibIDStr
                txtBarcode.Focus()
            Catch

            End Try

        End If
    End Sub

    Protected Sub btnSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If isValidCopy() Then
            Dim shelf As New Shelving
            Dim bibCopy As New BiblioCopy
            With bibCopy
                .BibID = hdnBibID.Value
                ' The copy number is requested from Shelving for this bib just before the insert.
                .CopyID = shelf.nextCopyID(hdnBibID.Value)
                .CopyDesc = txtDesc.Text
                .CreateDate = Date.Now()
                .StatusCode = shelf.getDefaultStatus()
                .StatusBeginDate = Date.Now()

                ' Typed text wins even if Autogenerate is checked; genBarcode runs only for an
                ' empty box, which isValidCopy lets through only when the box is checked.
                If txtBarcode.Text <> "" Then
                    .BarcodeNm = txtBarcode.Text
                Else
                    .BarcodeNm = genBarcode()
                End If


                Try
                    ' If the insert fails, an alert is shown and the handler returns, keeping the
                    ' user's input on the page.
                    .Insert()
                Catch ex As Exception
                    VelveRia.Classes.Utilities.Alert.Show("The copy could not be saved. Please check the barcode and try again.")
                    Return
                End Try
                ' The redirect sits outside the Try, so its request-ending abort is not caught and
                ' reported as a failed insert.
                Response.Redirect("ViewBib.aspx?BibID=" & hdnBibID.Value)
            End With

        End If
    End Sub

    Private Function genBarcode() As String
        Dim bibID As String = hdnBibID.Value
        ' Only the two strings are passed to GenerateID, so the result does not depend on the bib.
        Return New GenerateID().getNewBarcodeNum("BiblioCopy", "BarcodeNm")

    End Function

    Private Function isValidCopy() As Boolean
        ' Example: an empty barcode with the box unchecked fails with an alert, while an empty
        ' barcode with the box checked passes, and a barcode is then generated.
        If txtBarcode.Text = "" AndAlso chkGenerate.Checked = False Then
            VelveRia.Classes.Utilities.Alert.Show("Copy Barcode is Required, you can choose to autogenerate by checking the Checkbox!")
            Return False
        End If
        Return True

    End Function
End Class
