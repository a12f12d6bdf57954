' Confirms and carries out deletion of a bibliographic record. On the first request Page_Load
' keeps the BibID and BCode query values in hidden fields, points the return link at ViewBib.aspx
' and calls getDetail. getDetail blocks deletion when the record has copies and otherwise asks for
' confirmation. btnDel_Click then deletes the field rows for that BibID, then the Biblio row, and
' hides both buttons.
Partial Class myLibrary_Cataloging_Biblio_del
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            'Get the Parameters
            Me.hdnBarcodeNm.Value = Me.Request.QueryString("BCode")
            Me.hdnBibID.Value = Me.Request.QueryString("BibID")
            Me.hypRet.NavigateUrl = "ViewBib.aspx?BibID=" + Me.hdnBibID.Value
            getDetail(Me.hdnBibID.Value)
        End If
    End Sub

    Protected Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Response.Redirect("ViewBib.aspx?BibID=" + Me.hdnBibID.Value)
    End Sub

    Protected Sub btnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim oBib2Del As VelveRia.Classes.Data.Library.Biblio = VelveRia.Classes.Data.Library.Biblio.Get(Me.hdnBibID.Value)
        Dim oBibFlds As VelveRia.Classes.Data.Library.BiblioField = New VelveRia.Classes.Data.Library.BiblioField()
        oBibFlds.BibID = Me.hdnBibID.Value
        ' Field rows are removed through a template holding only BibID, before the Biblio row they
        ' belong to.
        oBibFlds.Delete()
        oBib2Del.Delete()
        lblMess.Text = "The Bibliography has been deleted."
        btnDel.Visible = False
        btnCancel.Visible = False
    End Sub

    Private Sub getDetail(ByVal bibid As String)
        'Get the Record
        Dim oBibCopy As VelveRia.Classes.Data.Library.BiblioCopy = New VelveRia.Classes.Data.Library.BiblioCopy()
        oBibCopy.BibID = bibid
        Dim oCopies() As VelveRia.Classes.Data.Library.BiblioCopy = VelveRia.Classes.Data.Library.BiblioCopy.Search(oBibCopy)

        ' Any copy blocks deletion. For example, two copies give "This Bibliography has 2
        ' copy(ies)." with the return link, and the delete and cancel buttons are not made visible
        ' here.
        If oCopies.Length > 0 Then
            'Can not delete the Bibliography, display the message
            lblMess.Text = String.Concat("This Bibliography has ", oCopies.Length, " copy(ies). <br/>" + _
                            "Please Delete these copies and/or Hold Requests before Deleting this Bibliography")
            lblMess.Visible = True
            hypRet.Visible = True
        Else
            'Can delete the Bibliography, asking for Confirmation
            Dim oBib As VelveRia.Classes.Data.Library.Biblio = VelveRia.Classes.Data.Library.Biblio.Get(Me.hdnBibID.Value)
            ' Title parts are HTML-encoded because the label renders its text as markup, as the
            ' <br/> in the copies message shows.
            lblMess.Text = "Are you sure you want to delete the Bibliography with title " & Me.Server.HtmlEncode(oBib.Title) & " " & Me.Server.HtmlEncode(oBib.TitleRemainder) & "?"
            lblMess.Visible = True
            btnDel.Visible = True
            btnCancel.Visible = True
        End If
    End Sub

End Class
