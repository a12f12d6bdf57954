' Lets an administrator assign a printer to a user and lists the saved assignments. The user list
' comes from a SQL query, the printer list from the printers installed on the web server, and the
' grid from UserPrinters.Search. The lists and grid are filled only on the first request, and the
' grid is refilled after each save or delete.
Imports VelveRia.Classes
Imports VelveRia.Classes.Data.School
Imports System.Drawing.Printing
Imports System.Web.UI.WebControls

Public Class myAdministrator_Users_UserPrints
    Inherits Utilities.BasePage

    Protected dopUsers As DropDownList
    Protected dopPrinter As DropDownList
    Protected txtNetPrint As TextBox
    Protected btnSave As Button
    Protected grd As GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsPostBack = False Then
            loadCombo()
            fillPrinters()
        End If
    End Sub

    Private Sub loadCombo()
        Dim Sql As String
        ' Only users whose ProfileID is Bursary, Cashier or Records are offered.
        Sql = "Select UserID, UserName from velveRia.Users Where ProfileID = 'Bursary' or ProfileID ='Cashier' or ProfileID='Records'"

        Dim utils As New Utilities.Utils
        utils.PopulateCombos(dopUsers, Sql)

        ' InstalledPrinters lists printers installed on the server machine, not on the browser's
        ' machine; each name serves as both text and value.
        Me.dopPrinter.DataSource = PrinterSettings.InstalledPrinters
        dopPrinter.DataBind()
    End Sub

    Private Sub fillPrinters()
        Dim userpPrinters() As UserPrinters = UserPrinters.Search()

        grd.DataSource = userpPrinters
        grd.DataBind()
    End Sub

    Protected Sub btnSave_Click(sender As Object, e As System.EventArgs)
        Dim uPrinter As New UserPrinters
        uPrinter.UserID = dopUsers.SelectedValue
        ' A selected installed printer takes priority over a typed network name; with neither, the
        ' user is alerted and nothing is saved.
        If dopPrinter.SelectedValue.Length > 0 Then
            uPrinter.PrinterName = dopPrinter.SelectedValue
            uPrinter.NetPrinter = False
        ElseIf txtNetPrint.Text.Length > 0 Then
            uPrinter.PrinterName = txtNetPrint.Text
            uPrinter.NetPrinter = True
        Else
            Utilities.Alert.Show("Invalid Printer!")
            Exit Sub
        End If

        ' Insert is tried first, and any exception from it falls back to Update for the same
        ' UserPrinters object.
        Try
            uPrinter.Insert()
        Catch
            uPrinter.Update()
        End Try
        Utilities.Alert.Show("User Printer Saved!")
        fillPrinters()
    End Sub

    Protected Sub grdDelete(sender As Object, e As GridViewDeleteEventArgs)
        ' The first data key of the deleted row, read as text, identifies the user whose
        ' assignment is removed.
        Dim userID As String = Me.grd.DataKeys(e.RowIndex).Values(0).ToString()

        ' Any failure to load or delete is swallowed, and the grid is refreshed either way.
        Try
            Dim userPrinter As UserPrinters = UserPrinters.[Get](userID)
            userPrinter.Delete()
        Catch
        End Try

        fillPrinters()
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

End Class
