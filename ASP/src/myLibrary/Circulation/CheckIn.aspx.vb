' Moves library copies through two status steps by barcode. A typed barcode puts a copy into the
' shelving status. Copies in that status can then be checked in to the default status, either the
' ticked ones or all of them. Shelving writes a history row of the copy's prior state in the same
' transaction as the copy update, while check-in updates the copy alone. Each action ends by
' calling FillShelving, so the grid shows what was just saved.
Imports System.Web.UI.WebControls
Imports VelveRia

Public Class myLibrary_Circulation_CheckIn
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Set from the barcode lookups when a copy is shelved; nothing in this class reads them back.
    ''' </summary>
    Protected hdnMbrID As Global.System.Web.UI.WebControls.HiddenField
    Protected hdnBibID As Global.System.Web.UI.WebControls.HiddenField
    Protected txtCheckBarCode As Global.System.Web.UI.WebControls.TextBox
    Protected btnAddShelve As Global.System.Web.UI.WebControls.Button
    Protected lbtnCheckSelected As Global.System.Web.UI.WebControls.LinkButton
    Protected lbtnCheckAll As Global.System.Web.UI.WebControls.LinkButton
    Protected grdShelveList As Global.System.Web.UI.WebControls.GridView

#Region "--Page events--"


    ''' <summary>
    ''' Binds only on first load; postbacks keep the grid from view state, and each handler rebinds
    ''' after saving.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            FillShelving(grdShelveList)
        End If
    End Sub

#End Region

#Region "--Shelve--"

    ''' <summary>
    ''' An unknown barcode is rejected before anything is written. The history row is filled from
    ''' the copy as loaded, so it must be filled before the copy's fields are overwritten, or it
    ''' would record the new status instead of the old one.
    ''' </summary>
    Protected Sub btnAddShelve_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim shelving As New Classes.Data.Logic.iLibrary.Shelving
        Dim barcodeNm As String = txtCheckBarCode.Text.Trim

        If Not shelving.copyExist(barcodeNm) Then
            Classes.Utilities.Alert.Show("No Bibliography with this Barcode Exist!")
            Exit Sub
        End If

        hdnBibID.Value = shelving.getBibID(barcodeNm)
        hdnMbrID.Value = shelving.getMembrID(barcodeNm)

        Dim bc As Classes.Data.Library.BiblioCopy = Classes.Data.Library.BiblioCopy.Get(barcodeNm)
        Dim bsh As New Classes.Data.Library.BiblioStatusHist()
        bsh.BibID = bc.BibID
        bsh.CopyID = bc.CopyID
        bsh.DueBackDate = bc.DueBackDate
        bsh.MemberID = bc.MemberID
        bsh.StatusCD = bc.StatusCode
        bsh.StatusBeginDate = bc.StatusBeginDate
        ' The renewal count is not taken from the copy; each history row written here starts at
        ' zero.
        bsh.RenewalCount = 0
        bc.StatusBeginDate = DateTime.Now
        bc.StatusCode = shelving.getShelvingStatus()
        bc.MemberID = Nothing
        bc.DueBackDate = Nothing

        Try
            ' The history row and the copy's new status are saved together, or neither is.
            Using conn As New SqlClient.SqlConnection(New Classes.Utilities.ConnString().ConnectString)
                conn.Open()
                Dim tran As SqlClient.SqlTransaction = conn.BeginTransaction()
                bsh.Insert(tran)
                bc.Update(tran)
                ' If Insert or Update throws, Commit is skipped and disposing the connection rolls
                ' back the open transaction, so neither write is kept and the grid is not
                ' refreshed.
                tran.Commit()
            End Using
            FillShelving(grdShelveList)
        Catch
            Classes.Utilities.Alert.Show("Unable to shelve the copy with this Barcode!")
        End Try
    End Sub

    ''' <summary>
    ''' When no rows come back, one blank row is bound so the grid renders a body row. Its cells are
    ''' then replaced by one cell that spans all columns and holds a message, so a 5-column grid
    ''' gets a single cell with ColumnSpan 5.
    ''' </summary>
    Private Sub FillShelving(ByVal gridData As GridView)

        Dim str_query As String
        Dim dtbl_repo As DataTable
        Dim data_util As Classes.Utilities.Services.DataUtil = _
            New Classes.Utilities.Services.DataUtil()
        Dim params(0) As String
        Dim shelving As New Classes.Data.Logic.iLibrary.Shelving

        params(0) = shelving.getShelvingStatus

        str_query = "[iLibrary].[uiBibsByStatus]"
        dtbl_repo = data_util.fetchStoredProc(str_query, "@Status", params(0))

        If dtbl_repo.Rows.Count > 0 Then
            gridData.DataSource = dtbl_repo
            gridData.DataBind()
        Else
            dtbl_repo.Rows.Add(dtbl_repo.NewRow)
            gridData.DataSource = dtbl_repo
            gridData.DataBind()
            Dim columnCount As Integer = gridData.Rows(0).Cells.Count
            gridData.Rows(0).Cells.Clear()
            gridData.Rows(0).Cells.Add(New TableCell())
            gridData.Rows(0).Cells(0).ColumnSpan = columnCount
            gridData.Rows(0).Cells(0).Text = "No Checked Out Bibliographies"
        End If

    End Sub

#End Region

#Region "--Check--"

    ''' <summary>
    ''' The barcode comes from the third cell of each row, and the grid is rebound once after the
    ''' loop rather than per row.
    ''' </summary>
    Protected Sub lbtnCheckSelected_Click(ByVal sender As Object, ByVal e As EventArgs)
        For i As Integer = 0 To grdShelveList.Rows.Count - 1
            Dim dataItem As GridViewRow = grdShelveList.Rows(i)
            Dim chkMark As Boolean = CType(dataItem.FindControl("chkCheck"), CheckBox).Checked
            Dim bcNm As String = grdShelveList.Rows(i).Cells(2).Text

            If chkMark = True Then
                checkIn(bcNm)
            End If

        Next
        FillShelving(grdShelveList)
    End Sub

    Protected Sub lbtnCheckAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        For i As Integer = 0 To grdShelveList.Rows.Count - 1
            Dim dataItem As GridViewRow = grdShelveList.Rows(i)
            Dim bcNm As String = grdShelveList.Rows(i).Cells(2).Text

            checkIn(bcNm)

        Next
        FillShelving(grdShelveList)
    End Sub

    ''' <summary>
    ''' No history row is written here, unlike shelving. A failure is caught and shown with the
    ''' barcode, so the calling loop moves on to the next row.
    ''' </summary>
    Private Sub checkIn(ByVal barcodeNm As String)
        Try
            Dim bc As Classes.Data.Library.BiblioCopy = Classes.Data.Library.BiblioCopy.Get(barcodeNm)
            bc.StatusBeginDate = DateTime.Now
            bc.StatusCode = New Classes.Data.Logic.iLibrary.Shelving().getDefaultStatus
            bc.MemberID = Nothing
            bc.DueBackDate = Nothing
            bc.Update()
        Catch
            Classes.Utilities.Alert.Show("Unable to check in the copy with Barcode " & barcodeNm & "!")
        End Try
    End Sub

#End Region

    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

End Class
