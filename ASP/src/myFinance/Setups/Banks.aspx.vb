' Keeps the current school's bank list on one page, with a name, telephone and address form above
' a grid of the school's banks. The hidden ID field sets the mode: when it is empty, a save
' inserts a bank with a generated ID, and when it is filled, a save updates that bank. Opening the
' page with an ID query string loads that bank into the form. Saves and deletes reload the grid
' through fillData.
Imports VelveRia.Classes
Imports VelveRia.Classes.Data
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class myFinance_Setups_Banks
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected ScriptManager1 As ScriptManager
    Protected hdnID As HiddenField
    Protected lbTable As Label
    Protected lblinform As Label
    Protected lblName As Label
    Protected txtName As TextBox
    Protected RequiredFieldValidator2 As RequiredFieldValidator
    Protected lblSponsor As Label
    Protected txtTelephone As TextBox
    Protected lblSponsorAddress As Label
    Protected txtAddress As TextBox
    Protected btnSave As Button
    Protected grd As GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The data loads only on the first request, so view state keeps user edits on postbacks.
        If Not Me.IsPostBack = True Then
            fillData()

            ' If loading the requested bank fails, the error is ignored and the form stays empty,
            ' which means it is in insert mode.
            Try
                Dim BankID As String = Me.Request.QueryString("ID")
                If Not String.IsNullOrEmpty(BankID) Then
                    getDetail(BankID)
                End If

            Catch
            End Try

            Me.txtName.Focus()
        End If

    End Sub
    Private Sub getDetail(ByVal ID As String)
        Dim SchoolID As String = (New Utilities.GetUser).SchoolID
        Dim s As School.Banks = School.Banks.Get(ID, SchoolID)

        With s
            Me.txtName.Text = .BankName
            Me.txtTelephone.Text = .Tel
            Me.txtAddress.Text = .Address

            ' Storing BankID here makes the next save an update.
            Me.hdnID.Value = .BankID
        End With
    End Sub
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim s As New School.Banks
        s.SchoolID = (New Utilities.GetUser).SchoolID

        Dim tran As New Utilities.StringFunctions

        ' A filled hidden ID reuses the edited bank's ID; otherwise a new ID with the BK prefix is
        ' generated.
        If Me.hdnID.Value.Length > 0 Then
            s.BankID = Me.hdnID.Value
        Else
            'get the latest id
            Dim g As New Utilities.GenerateID("BK", "", "Banks", "BankID", 3, 4)
            s.BankID = g.getID(2, "myfinance")
        End If
        s.BankName = Me.txtName.Text
        s.Tel = Me.txtTelephone.Text
        s.Address = Me.txtAddress.Text

        ' This is the same hdnID test as above, so the ID source and the choice between Insert and
        ' Update always match.
        If Me.hdnID.Value.Length <= 0 Then
            s.Insert()
        Else
            s.Update()
        End If

        Utilities.Alert.Show("Saved Successfully")
        ' The clear call empties hdnID, so the form goes back to insert mode after each save.
        clear()
        fillData()
    End Sub
    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs)
        Dim SchoolID As String = (New Utilities.GetUser).SchoolID
        Dim ID As String = Me.grd.DataKeys(e.RowIndex).Values(0).ToString()
        Dim p As School.Banks = DirectCast(School.Banks.Get(ID, SchoolID), School.Banks)
        p.Delete()
        ' If the deleted bank is open in the form, the form is reset so that a later save cannot
        ' update the removed row.
        If Me.hdnID.Value = ID Then
            clear()
        End If
        fillData()
    End Sub

    Private Sub fillData()
        Dim s As New School.Banks
        s.SchoolID = (New Utilities.GetUser).SchoolID
        ' The search filter holds only the current school's ID.
        Dim c() As School.Banks = School.Banks.Search(s)
        grd.DataSource = c
        grd.DataBind()
    End Sub
    Private Sub clear()
        Me.hdnID.Value = ""
        Me.txtName.Text = ""
        Me.txtTelephone.Text = ""
        Me.txtAddress.Text = ""
        Me.txtName.Focus()
    End Sub
    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
        ' Only data rows get hover highlighting; each row stores its original background and
        ' restores it on mouseout.
        If e.Row.RowType = DataControlRowType.DataRow Then
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub
End Class
