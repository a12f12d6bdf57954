' Creates or edits one bibliographic record and its tag/subfield entries from a single form. On
' the first request Page_Load picks the mode. Without a BibID query value it generates a new ID
' into hdnBibID. Otherwise it stores the given ID, sets hdnEdit to "edit" and fills the controls
' from the stored Biblio and its BiblioField rows. Both hidden fields carry that state to
' btnSubmit_Click, which validates the form, saves the Biblio row, removes every existing field
' row when editing, writes one row per non-empty field text box and redirects to ViewBib.aspx.
' Because the field rows are rebuilt rather than updated, clearing a text box drops that entry
' from the record.
Partial Class myLibrary_Cataloging_Biblio_Add
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState


    ''' <summary>
    ''' Setup runs only on the first request; on postback hdnBibID and hdnEdit already hold the ID
    ''' and mode chosen here.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            Dim sBiblio As String = Me.Request.QueryString("BibID")
            ' QueryString returns Nothing only when the key is absent, so "?BibID=" with an empty
            ' value is treated as an edit of an empty ID rather than a new record.
            If sBiblio Is Nothing Then
                GetBibID()
            Else
                Me.hdnBibID.Value = sBiblio
                Me.hdnEdit.Value = "edit"
                loadValues(Me.hdnBibID.Value)
            End If
            loadCombo()
        End If
    End Sub

    ''' <summary>
    ''' Copies the stored Biblio's columns into the form and then loads its field rows. Any
    ''' exception stops the copy at that point and only shows an alert, so controls set before the
    ''' failure keep their values and loadFields is skipped.
    ''' </summary>
    Private Sub loadValues(ByVal bibID As String)
        Try
            Dim oBiblio As VelveRia.Classes.Data.Library.Biblio = VelveRia.Classes.Data.Library.Biblio.Get(bibID)

            Me.dopCollection.SelectedValue = oBiblio.CollectID
            Me.dopMaterialType.SelectedValue = oBiblio.MediaID
            Me.txtCallNum1.Text = oBiblio.CallNmbr1
            Me.txtCallNum2.Text = oBiblio.CallNmbr2
            Me.txtCallNum3.Text = oBiblio.CallNmbr3
            Me.txtPersName.Text = oBiblio.Author
            ' OpacFlg is nullable; a missing value shows as unchecked.
            Me.chkOpac.Checked = oBiblio.OpacFlg.GetValueOrDefault()
            Me.txtTitle.Text = oBiblio.Title
            Me.txtTitleRem.Text = oBiblio.TitleRemainder
            Me.txtTopicalTerm.Text = oBiblio.Topic
            Me.txtResStatement.Text = oBiblio.ResStmt
            loadFields(bibID)
        Catch
            VelveRia.Classes.Utilities.Alert.Show("The Bibliography could not be loaded. Please try again")
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the bib's field rows by searching with a template that holds only BibID, then routes
    ''' each row to its text box by tag and subfield. Rows whose pair is not matched below are
    ''' ignored, and when two rows share a pair the later one in the result wins.
    ''' </summary>
    Private Sub loadFields(ByVal bibID As String)
        Dim oBiblioField As VelveRia.Classes.Data.Library.BiblioField = New VelveRia.Classes.Data.Library.BiblioField()
        oBiblioField.BibID = bibID
        Dim fields() As VelveRia.Classes.Data.Library.BiblioField = VelveRia.Classes.Data.Library.BiblioField.Search(oBiblioField)
        If fields.Length > 0 Then
            For i As Integer = 0 To fields.Length - 1
                ' Tags compare as integers because SaveBiblioFields stores them through
                ' Convert.ToInt32, so a tag saved as "020" comes back as 20.
                If fields(i).Tag = 20 AndAlso fields(i).SubField = "c" Then
                    txtfAvailState020c.Text = fields(i).FieldData
                End If
                If fields(i).Tag = 20 AndAlso fields(i).SubField = "a" Then
                    txtfISBN020a.Text = fields(i).FieldData
                End If
                If fields(i).Tag = 260 AndAlso fields(i).SubField = "a" Then
                    txtfPubPlace260a.Text = fields(i).FieldData
                End If
                If fields(i).Tag = 260 AndAlso fields(i).SubField = "b" Then
                    txtfPubName260b.Text = fields(i).FieldData
                End If
                If fields(i).Tag = 260 AndAlso fields(i).SubField = "c" Then
                    txtfPubDate260c.Text = fields(i).FieldData
                End If
                If fields(i).Tag = 300 AndAlso fields(i).SubField = "a" Then
                    txtfPhysDesc300a.Text = fields(i).FieldData
                End If
                If fields(i).Tag = 20 AndAlso fields(i).SubField = "c" Then
                    txtfAvailState020c.Text = fields(i).FieldData
                End If
                If fields(i).Tag = 10 AndAlso fields(i).SubField = "a" Then
                    txtfControlNum010a.Text = fields(i).FieldData
                End If
                If fields(i).Tag = 82 AndAlso fields(i).SubField = "a" Then
                    txtfDeweyClass082a.Text = fields(i).FieldData
                End If
                If fields(i).Tag = 82 AndAlso fields(i).SubField = "2" Then
                    txtfDeweyEdition0822.Text = fields(i).FieldData
                End If
                If fields(i).Tag = 250 AndAlso fields(i).SubField = "a" Then
                    txtfEdStatement250a.Text = fields(i).FieldData
                End If
                If fields(i).Tag = 50 AndAlso fields(i).SubField = "a" Then
                    txtfLibCongressClass050a.Text = fields(i).FieldData
                End If
                If fields(i).Tag = 50 AndAlso fields(i).SubField = "b" Then
                    txtfLibCongressItem050b.Text = fields(i).FieldData
                End If
                If fields(i).Tag = 541 AndAlso fields(i).SubField = "h" Then
                    txtfPurPrice541h.Text = fields(i).FieldData
                End If
                If fields(i).Tag = 520 AndAlso fields(i).SubField = "a" Then
                    txtfSummary520a.Text = fields(i).FieldData
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds a complete Biblio from the form and tries Insert first, falling back to Update if
    ''' Insert throws. Returns False only when both paths fail.
    ''' </summary>
    Private Function SaveBiblio(ByVal bibid As String) As Boolean
        Dim sFncts As VelveRia.Classes.Utilities.StringFunctions = New VelveRia.Classes.Utilities.StringFunctions()
        Dim oBiblio As VelveRia.Classes.Data.Library.Biblio = New VelveRia.Classes.Data.Library.Biblio()
        oBiblio.BibID = bibid
        oBiblio.CollectID = Me.dopCollection.SelectedValue
        ' Both dates start as now; on the update path CreateDate is replaced below with the stored
        ' value, so an edit keeps the original creation date.
        oBiblio.CreateDate = Date.Now()
        oBiblio.LastChangeDate = Date.Now()
        oBiblio.MediaID = Me.dopMaterialType.SelectedValue
        oBiblio.CallNmbr1 = Me.txtCallNum1.Text
        oBiblio.CallNmbr2 = Me.txtCallNum2.Text
        oBiblio.CallNmbr3 = Me.txtCallNum3.Text
        ' Author, title, title remainder, topic and statement pass through StringFunctions.Title
        ' before saving; the call numbers are stored exactly as typed.
        oBiblio.Author = sFncts.Title(Me.txtPersName.Text)
        oBiblio.LastChangeUserid = (New VelveRia.Classes.Utilities.GetUser()).GetCurrent
        oBiblio.OpacFlg = Me.chkOpac.Checked
        oBiblio.Title = sFncts.Title(Me.txtTitle.Text)
        oBiblio.TitleRemainder = sFncts.Title(Me.txtTitleRem.Text)
        oBiblio.Topic = sFncts.Title(Me.txtTopicalTerm.Text)
        oBiblio.ResStmt = sFncts.Title(Me.txtResStatement.Text)

        Try
            oBiblio.Insert()
            Return True
        Catch
            Try
                ' If Get throws here because no stored row can be read, the inner Catch returns
                ' False.
                oBiblio.CreateDate = VelveRia.Classes.Data.Library.Biblio.Get(bibid).CreateDate
                oBiblio.Update()
                Return True
            Catch
                Return False
            End Try
        End Try
    End Function

    ''' <summary>
    ''' Saves one tag/subfield value. The tag string is parsed with Convert.ToInt32 outside the Try,
    ''' so "082" becomes 82 and a non-numeric tag throws to the caller. FieldID comes from
    ''' Shelving.nextFieldID for this bib before the insert is attempted.
    ''' </summary>
    Private Function SaveBiblioFields(ByVal bibid As String, ByVal tag As String, ByVal subfield As String, ByVal fieldData As String) As Boolean
        Dim oBiblioField As VelveRia.Classes.Data.Library.BiblioField = New VelveRia.Classes.Data.Library.BiblioField()
        oBiblioField.BibID = bibid
        oBiblioField.Tag = Convert.ToInt32(tag)
        oBiblioField.SubField = subfield
        oBiblioField.FieldData = fieldData
        oBiblioField.FieldID = New VelveRia.Classes.Data.Logic.iLibrary.Shelving().nextFieldID(bibid)

        ' Insert first, then Update if Insert throws; False only when both throw.
        Try
            oBiblioField.Insert()
            Return True
        Catch
            Try
                oBiblioField.Update()
                Return True
            Catch
                Return False
            End Try
        End Try
    End Function

    ''' <summary>
    ''' When validation fails or SaveBiblio returns False, no message is set and the page simply
    ''' re-renders with the posted values.
    ''' </summary>
    Protected Sub btnSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.isFormValid Then
            If Me.SaveBiblio(Me.hdnBibID.Value) Then
                ' In edit mode every existing field row is deleted before getBiblioFields
                ' re-inserts the non-empty ones, so a box the user emptied removes its entry.
                If Me.hdnEdit.Value = "edit" Then
                    deleteFields(Me.hdnBibID.Value)
                    Me.hdnEdit.Value = ""
                End If
                getBiblioFields()
                ' Response.Redirect ends this request, so nothing after it runs.
                Me.Response.Redirect("ViewBib.aspx?BibID=" + Me.hdnBibID.Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks GenerateID for the next ID with prefix "BIB" for the BibID column of the Biblio table
    ''' and keeps it in hdnBibID; no row is written until submit.
    ''' </summary>
    Private Sub GetBibID()
        Dim genID As VelveRia.Classes.Utilities.GenerateID = New VelveRia.Classes.Utilities.GenerateID("BIB", "", "Biblio", "BibID", 3, 6)
        Me.hdnBibID.Value = genID.GenID("BIB", "Biblio", "BibID")
    End Sub

    ''' <summary>
    ''' Writes one field row per non-empty text box, each with a fixed tag string and subfield code.
    ''' Whitespace-only text counts as non-empty. Each save result is ignored, so one failing field
    ''' does not stop the others or the redirect.
    ''' </summary>
    Private Sub getBiblioFields()
        Dim tag As String = ""
        Dim fldData As String = ""
        Dim subFld As String = ""
        Dim bibId As String = Me.hdnBibID.Value
        'Capture the AVAILABILITY AND/OR PRICE LOC: 020 (AVAILABILITY STATUS) Indicators: (None)
        If Me.txtfAvailState020c.Text <> "" Then
            tag = "020"
            subFld = "c"
            fldData = Me.txtfAvailState020c.Text
            Me.SaveBiblioFields(bibId, tag, subFld, fldData)
        End If

        'Capture the CONTROL NUMBER LOC: 010 Indicators: (None)
        If Me.txtfControlNum010a.Text <> "" Then
            tag = "010"
            subFld = "a"
            fldData = Me.txtfControlNum010a.Text
            Me.SaveBiblioFields(bibId, tag, subFld, fldData)
        End If

        'Capture the DEWEY DECIMAL CLASSIFICATION NUMBER LOC: 082 Indicators: (None)
        If Me.txtfDeweyClass082a.Text <> "" Then
            tag = "082"
            subFld = "a"
            fldData = Me.txtfDeweyClass082a.Text
            Me.SaveBiblioFields(bibId, tag, subFld, fldData)
        End If

        'Capture the EDITION NUMBER OF DEWEY ... LOC: 082 Indicators: (None)
        If Me.txtfDeweyEdition0822.Text <> "" Then
            tag = "082"
            subFld = "2"
            fldData = Me.txtfDeweyEdition0822.Text
            Me.SaveBiblioFields(bibId, tag, subFld, fldData)
        End If

        'Capture the EDITION STATEMENT LOC: 250 (EDITION STATEMENT) Indicators: (None)
        If Me.txtfEdStatement250a.Text <> "" Then
            tag = "250"
            subFld = "a"
            fldData = Me.txtfEdStatement250a.Text
            Me.SaveBiblioFields(bibId, tag, subFld, fldData)
        End If

        'Capture the INTERNATIONAL STANDARD BOOK NUMBER LOC: 020 (INTERNATIONAL STANDARD BOOK NUMBER) Indicators: (None)
        If Me.txtfISBN020a.Text <> "" Then
            tag = "020"
            subFld = "a"
            fldData = Me.txtfISBN020a.Text
            Me.SaveBiblioFields(bibId, tag, subFld, fldData)
        End If

        'Capture the LIBRARY OF CONGRESS CLASSIFICATION NUMBER LOC: 050 (LIBRARY OF CONGRESS CALL NUMBER) Indicators: (None)
        If Me.txtfLibCongressClass050a.Text <> "" Then
            tag = "050"
            subFld = "a"
            fldData = Me.txtfLibCongressClass050a.Text
            Me.SaveBiblioFields(bibId, tag, subFld, fldData)
        End If

        'Capture the LIBRARY OF CONGRESS CLASSIFICATION ITEM NUMBER LOC: 050 (LIBRARY OF CONGRESS CALL NUMBER) Indicators: (None)
        If Me.txtfLibCongressItem050b.Text <> "" Then
            tag = "050"
            subFld = "b"
            fldData = Me.txtfLibCongressItem050b.Text
            Me.SaveBiblioFields(bibId, tag, subFld, fldData)
        End If

        'Capture the PHYSICAL DESCRIPTION LOC: 300 (PHYSICAL DESCRIPTION) Indicators: (None)
        If Me.txtfPhysDesc300a.Text <> "" Then
            tag = "300"
            subFld = "a"
            fldData = Me.txtfPhysDesc300a.Text
            Me.SaveBiblioFields(bibId, tag, subFld, fldData)
        End If

        'Capture the PUBLICATION DATE LOC: 260 (PUBLICATION, DISTRIBUTION, ETC.) Indicators: (None)
        If Me.txtfPubDate260c.Text <> "" Then
            tag = "260"
            subFld = "c"
            fldData = Me.txtfPubDate260c.Text
            Me.SaveBiblioFields(bibId, tag, subFld, fldData)
        End If

        'Capture the PUBLISHER NAME LOC: 260 (PUBLICATION, DISTRIBUTION, ETC.) Indicators: (None)
        If Me.txtfPubName260b.Text <> "" Then
            tag = "260"
            subFld = "b"
            fldData = Me.txtfPubName260b.Text
            Me.SaveBiblioFields(bibId, tag, subFld, fldData)
        End If

        'Capture the PUBLICATION PLACE LOC: 260 (PUBLICATION, DISTRIBUTION, ETC.) Indicators: (None)
        If Me.txtfPubPlace260a.Text <> "" Then
            tag = "260"
            subFld = "a"
            fldData = Me.txtfPubPlace260a.Text
            Me.SaveBiblioFields(bibId, tag, subFld, fldData)
        End If

        'Capture the PURCHASE PRICE LOC: 541 (IMMEDIATE SOURCE OF ACQUISITION NOTE) Indicators: (None)
        If Me.txtfPurPrice541h.Text <> "" Then
            tag = "541"
            subFld = "h"
            fldData = Me.txtfPurPrice541h.Text
            Me.SaveBiblioFields(bibId, tag, subFld, fldData)
        End If

        'Capture the SUMMARY OF CONTENTS LOC: 520 (SUMMARY, ETC.) Indicators: (None)
        If Me.txtfSummary520a.Text <> "" Then
            tag = "520"
            subFld = "a"
            fldData = Me.txtfSummary520a.Text
            Me.SaveBiblioFields(bibId, tag, subFld, fldData)
        End If
    End Sub

    ''' <summary>
    ''' Only the first call number, the title and the author are required; the other controls may be
    ''' blank. The check is for exactly "", so whitespace passes.
    ''' </summary>
    Private Function isFormValid() As Boolean
        If Me.txtCallNum1.Text = "" Then Return False
        If Me.txtTitle.Text = "" Then Return False
        If Me.txtPersName.Text = "" Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Finds every field row for the bib with a BibID-only search template and deletes them one at
    ''' a time; an empty result deletes nothing.
    ''' </summary>
    Private Sub deleteFields(ByVal bibID As String)
        Dim oBibFlds As VelveRia.Classes.Data.Library.BiblioField = New VelveRia.Classes.Data.Library.BiblioField()
        oBibFlds.BibID = bibID
        Dim aoBibFlds() As VelveRia.Classes.Data.Library.BiblioField = VelveRia.Classes.Data.Library.BiblioField.Search(oBibFlds)

        If aoBibFlds.Length > 0 Then
            For i As Integer = 0 To aoBibFlds.Length - 1
                aoBibFlds(i).Delete()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills both drop-downs from lookup tables, each query listing rows with the higher
    ''' Default_flg first; the Collections query feeds dopCollection and the MediaTypes query feeds
    ''' dopMaterialType.
    ''' </summary>
    Private Sub loadCombo()
        Dim sqlCombo1 As String = "Select MediaID, Description from iLibrary.MediaTypes Order By Default_flg Desc"
        Dim sqlCombo2 As String = "Select CollectID, Description from iLibrary.Collections Order By Default_flg Desc"
        Dim oUtils As New VelveRia.Classes.Utilities.Utils()

        oUtils.PopulateCombos(Me.dopCollection, sqlCombo2)
        oUtils.PopulateCombos(Me.dopMaterialType, sqlCombo1)

    End Sub

End Class
