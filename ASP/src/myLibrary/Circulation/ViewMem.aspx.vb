' Code-behind for a member circulation page: it shows one member's details and lets staff check
' out, renew and place or remove holds on library copies for that member. The first request reads
' the member ID from the query string and stores it, along with the member type, in hidden fields
' that every later postback handler reads. Checkout and renewal updates go through BiblioCopy and
' BiblioStatusHist, holds through BiblioHold, and a shared Shelving object supplies status codes,
' limits, due dates and hold IDs. After each change the affected grid is rebound, and the
' per-collection statistics table is rebuilt by CreateTable.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Data.Library
Imports VelveRia.Classes.Utilities

Partial Public Class myLibrary_Circulation_ViewMem
    Inherits BasePage

    ''' <summary>
    ''' One Shelving instance per page request, shared by all handlers for status lookups, limit
    ''' checks, due dates and hold numbering.
    ''' </summary>
    Private obShelve As New VelveRia.Classes.Data.Logic.iLibrary.Shelving

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Runs only on the first request; postbacks rely on hdnMemID and hdnMemType keeping their
        ' values.
        If Not Page.IsPostBack Then
            Dim lQueryString As String
            lQueryString = Request.QueryString("MemID")

            ' Any exception is swallowed, so a missing or bad MemID leaves the labels and grids
            ' partly filled rather than failing the page.
            Try
                hdnMemID.Value = lQueryString
                getMemDetail(hdnMemID.Value)
                FillCheckoutBibs(grdCheckoutList)
                FillHeldBibs(grdHoldList)
            Catch
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Fills the member labels and also sets hdnMemType, which CreateTable later uses for the
    ''' checkout and renewal limit lookups.
    ''' </summary>
    Private Sub getMemDetail(ByVal memID As String)
        Dim lMember As Members
        Dim lMemtypes As MemberTypes


        Try
            lMember = Members.Get(memID)
            lblName.Text = lMember.LastName & ", " & lMember.FirstName & " " & lMember.OtherName
            lblCardNum.Text = lMember.MemberID
            lblAddress.Text = lMember.MailAddress
            ' hdnMemType is only set if the member lookup succeeds, so a failure here leaves it
            ' unset for the limit lookups.
            lMemtypes = MemberTypes.Get(lMember.MemberType)
            hdnMemType.Value = lMember.MemberType
            lblClassification.Text = lMemtypes.Description

            lblEmail.Text = lMember.Email
            lblPhone.Text = lMember.Phone

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the statistics table from scratch inside the given placeholder. It makes one row
    ''' per collection returned by Collections.Search, showing this member's borrowed count and the
    ''' checkout and renewal limits for the member's type. Dynamically added controls do not survive
    ''' a postback, so every handler that wants the table shown must call this again.
    ''' </summary>
    Private Sub CreateTable(ByVal id As PlaceHolder)
        Dim lTable As Table
        Dim lHeaderRow As TableHeaderRow
        Dim lHeader1 As TableHeaderCell
        Dim lHeader2 As TableHeaderCell
        Dim lHeader3 As TableHeaderCell
        Dim lHeader4 As TableHeaderCell

        'Get Counts & number of rows
        Dim lCollect() As Collections = Collections.Search()
        Dim lCount As Integer = lCollect.Length

        'Clear table first
        id.Controls.Clear()
        lTable = New Table()
        lTable.CssClass = "newadmin"

        'Header Table
        lHeaderRow = New TableHeaderRow()
        lHeader1 = New TableHeaderCell()
        lHeader2 = New TableHeaderCell()
        lHeader3 = New TableHeaderCell()
        lHeader4 = New TableHeaderCell()

        lHeader1.Text = "Material"
        lHeader2.Text = "Count"
        lHeader3.Text = "Checkout"
        lHeader4.Text = "Renewal"

        lHeaderRow.Controls.Add(lHeader1)
        lHeaderRow.Controls.Add(lHeader2)
        lHeaderRow.Controls.Add(lHeader3)
        lHeaderRow.Controls.Add(lHeader4)
        lTable.Rows.Add(lHeaderRow)
        id.Controls.Add(lTable)

        'Create the rows
        For i As Integer = 0 To lCount - 1
            Dim lRow As TableRow
            Dim lCell1 As TableCell
            Dim lLabel1 As Label
            Dim lCell2 As TableCell
            Dim lLabel2 As Label
            Dim lCell3 As TableCell
            Dim lLabel3 As Label
            Dim lCell4 As TableCell
            Dim lLabel4 As Label

            lRow = New TableRow()

            'Column 1 - Material
            lCell1 = New TableCell()
            lLabel1 = New Label()
            ' The index suffix keeps the label IDs unique within the table.
            lLabel1.ID = "lblField" & i.ToString()
            lLabel1.Text = lCollect(i).Description
            lCell1.Controls.Add(lLabel1)

            'Column 2 - Count Borrow
            lCell2 = New TableCell()
            lLabel2 = New Label()
            lLabel2.ID = "lblCount" & i.ToString()
            ' Counts the copies whose MemberID is this member and whose record is in this collection.
            lLabel2.Text = getCountBorrow(hdnMemID.Value, lCollect(i).CollectID)
            lCell2.Controls.Add(lLabel2)

            'Column 3 - Count Checkout
            lCell3 = New TableCell()
            lLabel3 = New Label()
            lLabel3.ID = "lblCheck" & i.ToString()
            lLabel3.Text = getCountCheckout(hdnMemType.Value, lCollect(i).CollectID)
            lCell3.Controls.Add(lLabel3)


            'Column 4 - Count Renewal
            lCell4 = New TableCell()
            lLabel4 = New Label()
            lLabel4.ID = "lblRenew" & i.ToString()
            lLabel4.Text = getCountRenewal(hdnMemType.Value, lCollect(i).CollectID)
            lCell4.Controls.Add(lLabel4)

            lRow.Cells.Add(lCell1)
            lRow.Cells.Add(lCell2)
            lRow.Cells.Add(lCell3)
            lRow.Cells.Add(lCell4)
            ' A row is kept only when all three values differ from "0". For example, Count 2,
            ' Checkout 5 and Renewal 0 drop the row, while 1, 5 and 2 keep it. The header row is
            ' added regardless, so an empty result still shows the column titles.
            If lLabel2.Text = "0" = False AndAlso lLabel3.Text = "0" = False AndAlso lLabel4.Text = "0" = False Then
                lTable.Rows.Add(lRow)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Finds every copy whose MemberID matches, using a BiblioCopy example object as the search
    ''' filter, then keeps those whose parent Biblio has the given collection. For example, 3
    ''' matching copies with 2 in this collection give "2". Each copy costs one Biblio.Get call.
    ''' </summary>
    Private Function getCountBorrow(ByVal memID As String, ByVal collectID As String) As String
        Dim lBiblioCopy As New BiblioCopy
        lBiblioCopy.MemberID = memID
        Dim lBiblioCopys As BiblioCopy() = Array.FindAll(BiblioCopy.Search(lBiblioCopy), Function(c) Biblio.Get(c.BibID).CollectID = collectID)

        If lBiblioCopys.Length > 0 Then
            Return lBiblioCopys.Length.ToString
        Else
            Return "0"
        End If

    End Function

    ''' <summary>
    ''' The privilege record is keyed by member type and collection ID, the latter passed as
    ''' mediaID. Any exception in the lookup or property read yields "0".
    ''' </summary>
    Private Function getCountCheckout(ByVal typeID As String, ByVal mediaID As String) As String
        Dim lCheckoutPriv As CheckoutPriv

        Try
            lCheckoutPriv = CheckoutPriv.Get(typeID, mediaID)
            Return lCheckoutPriv.ChkLimit.ToString

        Catch
            Return "0"
        End Try

    End Function

    ''' <summary>
    ''' Same lookup as getCountCheckout, but it returns the renewal limit instead.
    ''' </summary>
    Private Function getCountRenewal(ByVal typeID As String, ByVal mediaID As String) As String
        Dim lCheckoutPriv As CheckoutPriv

        Try
            lCheckoutPriv = CheckoutPriv.Get(typeID, mediaID)
            Return lCheckoutPriv.RenLimit.ToString
        Catch
            Return "0"
        End Try


    End Function

    ''' <summary>
    ''' Checks out the copy whose barcode is entered. It rejects an empty barcode, a copy already in
    ''' checkout status, or a member at the checkout limit for that bibliography.
    ''' </summary>
    Protected Sub btnCheckout_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim lBiblioCopy As BiblioCopy

        If txtCheckBarCode.Text = "" Then
            Alert.Show("Please Enter the Bibliography Barcode")
            Return
        End If

        ' An exception anywhere in this outer block, not only from BiblioCopy.Get, shows the
        ' barcode message.
        Try
            'Get Details from the Entered Barcode.
            lBiblioCopy = BiblioCopy.Get(txtCheckBarCode.Text)
            'Checks the Bibliography status = out, it won't checkout. If open, checkout

            If lBiblioCopy.StatusCode = obShelve.getCheckoutStatus Then
                Alert.Show("Copy is already checked out by someone else!")

            Else
                'Check if Max Checkout Reached
                If obShelve.maxCheckoutReached(hdnMemID.Value, lBiblioCopy.BibID) Then
                    Alert.Show("Checkout Limit Reached!")

                Else
                    ' The member, status, start date and due date are all set before the single
                    ' Update call persists them together.
                    lBiblioCopy.MemberID = hdnMemID.Value
                    lBiblioCopy.StatusCode = "out"
                    lBiblioCopy.StatusBeginDate = DateTime.Now()
                    lBiblioCopy.DueBackDate = obShelve.dueDateBack(lBiblioCopy.BibID)

                    ' If Update throws, the grid refresh, table rebuild and field reset are all
                    ' skipped silently.
                    Try
                        lBiblioCopy.Update()
                        FillCheckoutBibs(grdCheckoutList)
                        Call CreateTable(plStats)
                        txtCheckBarCode.Text = ""
                        txtCheckBarCode.Focus()

                    Catch

                    End Try

                End If
            End If
        Catch
            Alert.Show("Entered Barcode does not Correspond to any Bibliography")

        End Try

    End Sub

    ''' <summary>
    ''' Wired to the checkout grid's row delete command and used as "renew". DataKeys value 0 is the
    ''' copy ID.
    ''' </summary>
    Protected Sub checkOut_Renew(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim strCopyID As String
        Dim lBiblioCopy As BiblioCopy
        Dim lBiblioStatusHist As BiblioStatusHist

        strCopyID = grdCheckoutList.DataKeys(e.RowIndex).Values(0).ToString()

        lBiblioCopy = BiblioCopy.Get(strCopyID)

        lBiblioStatusHist = New BiblioStatusHist()
        ' The new due date is computed before the limit check. It is saved only if the limit has
        ' not been reached.
        lBiblioCopy.DueBackDate = obShelve.dueDateBack(lBiblioCopy.BibID)
        lBiblioStatusHist.BibID = lBiblioCopy.BibID
        lBiblioStatusHist.CopyID = lBiblioCopy.CopyID
        lBiblioStatusHist.StatusBeginDate = DateTime.Now()
        ' The history row records the copy's current status, the new due date and a renewal count
        ' from Shelving.
        lBiblioStatusHist.StatusCD = lBiblioCopy.StatusCode
        lBiblioStatusHist.DueBackDate = lBiblioCopy.DueBackDate
        lBiblioStatusHist.MemberID = hdnMemID.Value
        lBiblioStatusHist.RenewalCount = obShelve.getRenewalCount(hdnMemID.Value, lBiblioCopy.BibID, lBiblioCopy.CopyID)

        If obShelve.renewalLimitReached(hdnMemID.Value, lBiblioCopy.BibID) Then
            Alert.Show("Renewal Limit Reached on this Material Type")

        Else
            Try
                ' The history insert happens before the copy update. If the update fails, the
                ' history row stays while the exception is swallowed.
                lBiblioStatusHist.Insert()
                lBiblioCopy.Update()
                FillCheckoutBibs(grdCheckoutList)

            Catch

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Places a hold on a copy by barcode. The copy must be in status "out", and getHoldValid must
    ''' accept the barcode for this member.
    ''' </summary>
    Protected Sub btnHold_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim lBiblioCopy As BiblioCopy
        Dim lBiblioHold As BiblioHold

        If txtHoldBarcode.Text = "" Then
            Alert.Show("Please Enter the Bibliography Barcode")
            ' Each early return rebuilds the statistics table so it stays visible after the
            ' postback.
            Call CreateTable(plStats)
            Return
        End If

        'Check if Item is out 
        If Not (obShelve.getCopyStatus(txtHoldBarcode.Text) = "out") Then
            Alert.Show("This item is not checked out.")
            Call CreateTable(plStats)

            Return
        End If

        'Check if member has item has already checked out 
        If Not obShelve.getHoldValid(txtHoldBarcode.Text, hdnMemID.Value) Then
            Alert.Show("Member already has that item checked out -- not placing hold.")
            Call CreateTable(plStats)

            Return
        End If

        Try
            'Get Details from the Entered Barcode.
            lBiblioCopy = BiblioCopy.Get(txtHoldBarcode.Text)


            lBiblioHold = New BiblioHold()
            lBiblioHold.BibID = lBiblioCopy.BibID
            lBiblioHold.CopyID = lBiblioCopy.CopyID
            ' HoldID comes from Shelving for this bibliography and copy. CopyID is read through
            ' .Value, so it is a nullable value here.
            lBiblioHold.HoldID = obShelve.nextHoldID(lBiblioCopy.BibID, lBiblioCopy.CopyID.Value)
            lBiblioHold.HoldBeginDate = Date.Now()
            lBiblioHold.MemberID = hdnMemID.Value

            Try
                lBiblioHold.Insert()
                FillHeldBibs(grdHoldList)
                Call CreateTable(plStats)
                txtHoldBarcode.Text = ""
                txtHoldBarcode.Focus()

            Catch

            End Try

        Catch
            Alert.Show("Entered Barcode does not Correspond to any Bibliography")

        End Try



    End Sub

    ''' <summary>
    ''' An empty result shows EmptyDataText instead of rows.
    ''' </summary>
    Private Sub FillCheckoutBibs(ByVal gridData As GridView)
        Dim lDataUtil As New VelveRia.Classes.Utilities.Services.DataUtil
        Dim lSproc As String = "[iLibrary].[uiCheckedOutBibs]"
        Dim lDT As DataTable = lDataUtil.fetchStoredProc(lSproc, "@MemberID", hdnMemID.Value)

        gridData.EmptyDataText = "No Checked Out Bibliographies"
        gridData.DataSource = lDT
        gridData.DataBind()

    End Sub

    ''' <summary>
    ''' Unlike FillCheckoutBibs, an empty result is padded with one blank row so the grid still
    ''' renders its columns. That row's cells are then replaced by a single cell spanning them all
    ''' to hold the message.
    ''' </summary>
    Private Sub FillHeldBibs(ByVal gridData As GridView)
        Dim lDataUtil As New VelveRia.Classes.Utilities.Services.DataUtil
        Dim lSproc As String = "[iLibrary].[uiHeldBibs]"
        Dim lDT As DataTable = lDataUtil.fetchStoredProc(lSproc, "@MemberID", hdnMemID.Value)
        Dim lColumnCount As Integer

        If lDT.Rows.Count > 0 Then

            gridData.DataSource = lDT
            gridData.DataBind()

        Else
            lDT.Rows.Add(lDT.NewRow())
            gridData.DataSource = lDT
            gridData.DataBind()

            ' The column count must be read before the cells are cleared, so the message cell can
            ' span the original width.
            lColumnCount = gridData.Rows(0).Cells.Count

            gridData.Rows(0).Cells.Clear()
            gridData.Rows(0).Cells.Add(New TableCell())
            gridData.Rows(0).Cells(0).ColumnSpan = lColumnCount

            gridData.Rows(0).Cells(0).Text = "No Bibliographies on Hold"
        End If
    End Sub

    ''' <summary>
    ''' Wired to the hold grid's delete command. The three DataKeys values are read in the order
    ''' BibID, CopyID, HoldID, which must match the grid's key order.
    ''' </summary>
    Protected Sub removeHold(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim strBibID As String
        Dim intCopyID As Integer
        Dim intHoldID As Integer
        Dim lBiblioHold As BiblioHold

        strBibID = grdHoldList.DataKeys(e.RowIndex).Values(0).ToString()
        intCopyID = Integer.Parse(grdHoldList.DataKeys(e.RowIndex).Values(1).ToString())
        intHoldID = Integer.Parse(grdHoldList.DataKeys(e.RowIndex).Values(2).ToString())

        Try

            ' The hold is fetched by its full composite key and deleted, then the grid is rebound.
            ' Failures are swallowed and leave the grid unchanged.
            lBiblioHold = BiblioHold.Get(strBibID, intCopyID, intHoldID)
            lBiblioHold.Delete()
            FillHeldBibs(grdHoldList)

        Catch

        End Try

    End Sub

End Class
