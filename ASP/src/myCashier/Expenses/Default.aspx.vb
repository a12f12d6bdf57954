' Serves a cashier page that records expenses for the signed-in user's school. On first load it
' fills the expense-type list with a SQL query, shows the school's expenses for the current term
' in a grid and defaults the payment date to now; paging queries and binds again. Saving looks up
' the current term again, builds an Expenses record from the form with a generated ID and the
' current cashier, inserts it and makes the browser reload the page. Both term lookups call
' Term.Search with SchoolID and IsCurrent set and take the first match.
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes

Public Class myCashier_Expenses_Default
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' These fields hold the markup's controls with matching IDs and are filled before Page_Load
    ''' runs.
    ''' </summary>
    Protected hdnID As Global.System.Web.UI.WebControls.HiddenField
    Protected lbTable As Global.System.Web.UI.WebControls.Label
    Protected lblinform As Global.System.Web.UI.WebControls.Label
    Protected txtPmtAmount As Global.System.Web.UI.WebControls.TextBox
    Protected RangeValidator1 As Global.System.Web.UI.WebControls.RangeValidator
    Protected RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected dopExpenseType As Global.System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator4 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected txtPaymentAs As Global.System.Web.UI.WebControls.TextBox
    Protected txtInvoiceNo As Global.System.Web.UI.WebControls.TextBox
    Protected lblBeginDate As Global.System.Web.UI.WebControls.Label
    Protected dbpPaymentDate As Global.BasicFrame.WebControls.BasicDatePicker
    Protected RequiredFieldValidator6 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnSave As Global.System.Web.UI.WebControls.Button
    Protected grd As Global.System.Web.UI.WebControls.GridView

    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException if the context profile is of another type.
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Runs only on the first request, so postbacks restore the list, grid and picked date
        ' rather than resetting the user's entries.
        If Not IsPostBack Then
            loadCombo()
            fillData()

            dbpPaymentDate.SelectedDate = Date.Now
        End If

    End Sub

    Private Sub fillData()

        Dim exp As New Expenses
        Dim sc As New GetUser
        Dim tm As New Term
        exp.SchoolID = sc.SchoolID
        tm.SchoolID = exp.SchoolID
        tm.IsCurrent = True

        Try
            Dim m As Term() = Term.Search(tm)
            ' With no current term, TermID stays unset and the search receives only SchoolID; if
            ' the lookup throws, the grid is left unbound.
            If m.Length > 0 Then
                exp.TermID = m(0).TermID
            End If

        Catch ex2 As Exception
            Exit Sub
        End Try

        Dim mm As Expenses() = Expenses.Search(exp)

        grd.DataSource = mm
        grd.DataBind()


    End Sub

    Private Sub loadCombo()
        Dim sqlcommand As String
        Dim sc As New GetUser
        ' Single quotes in the school ID are doubled for the SQL literal, so ab'c becomes ab''c.
        sqlcommand = "select ExpenseTypeID,ExpenseType from myfinance.ExpenseTypes " & " Where SchoolID = '" + Replace(sc.SchoolID, "'", "''") + "'"
        Dim cb As New Utils
        cb.PopulateCombos(dopExpenseType, sqlcommand)
    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The new index must be set before fillData binds, or the grid would show the old page.
        grd.PageIndex = e.NewPageIndex
        fillData()
        grd.DataBind()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim m As Expenses
        Dim termID As String = ""
        Dim schID As String = New GetUser().SchoolID

        Dim id As New Utilities.GenerateID("EXP", "", "Expenses", "ExpenseID", 4, 10)
        ' The ID is obtained before the term check, so one is drawn even when the save is
        ' abandoned below.
        Dim autoID As String = id.getID(7, "myfinance")

        Dim tm As New Term
        tm.SchoolID = schID
        tm.IsCurrent = True
        Try
            Dim p As Term() = Term.Search(tm)
            ' An empty result or an exception stops the save.
            If p.Length > 0 Then
                termID = p(0).TermID
            Else
                Alert.Show("No Current Term is settup")
                Exit Sub
            End If
        Catch
            Alert.Show("No Current Term is settup")
            Exit Sub
        End Try

        Try
            m = New Expenses()
            m.ExpenseID = autoID
            m.SchoolID = schID
            m.TermID = termID
            ' Double.Parse uses the current culture and throws on empty or non-numeric text such
            ' as "abc"; that lands in the Catch, which shows the failure message without
            ' inserting.
            m.Amount = Double.Parse(txtPmtAmount.Text)
            m.ExpenseTypeID = dopExpenseType.SelectedValue
            m.Descr = txtPaymentAs.Text
            m.InvoiceNo = txtInvoiceNo.Text
            m.CashierID = New GetUser().GetCurrent
            ' Adds the current time of day to the picked date, so a day picked at 00:00 and saved
            ' at 14:30 is stored as that day at 14:30.
            m.ExpenseDate = dbpPaymentDate.SelectedDate.Add(Date.Now.TimeOfDay)
            ' Insert comes last, so a failure in any assignment above stops the record from being
            ' written.
            m.Insert()

            Alert.Show("Expense Submited Successfully!")
            ' The browser reloads this page one second after this response.
            Me.Response.AddHeader("REFRESH", "1, url='Default.aspx'")
        Catch
            Alert.Show("Expense could not be saved. Please check the details and try again.")
        End Try
    End Sub
End Class
