' Records "other" (non-fee) payments for the signed-in user's school. The first load fills the
' payment-type dropdown, lists that school's other payments for the current term and defaults the
' date picker to now. Saving works in four steps: it builds a payment ID and a receipt number,
' looks up the current term, inserts the payment, and then shows a receipt report before
' refreshing the page. Changing the date checks the school's payment settings and resets
' disallowed dates to now. Each step reads the school ID through a fresh GetUser instance rather
' than holding it in shared state.
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities
Imports System.Data.SqlClient
Imports VelveRia.Classes.Data
Imports BasicFrame.WebControls
Imports System.Web.UI

Partial Public Class myCashier_Payments_OthPayment
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

#Region " on Page_Load "
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Postbacks skip this block, so the user's dropdown choice and picked date are not reset.
        If (Not IsPostBack) Then

            loadCombo()
            fillData()
            Me.dbpPaymentDate.SelectedDate = DateTime.Now
        End If
    End Sub

    Private Sub fillData()
        Dim obj As New VelveRia.Classes.Data.School.OtherPayment()
        obj.SchoolID = (New GetUser).SchoolID

        Dim objTerm As New VelveRia.Classes.Data.School.Term()
        objTerm.SchoolID = obj.SchoolID
        objTerm.IsCurrent = True
        Dim lst As VelveRia.Classes.Data.School.Term()
        Try
            lst = VelveRia.Classes.Data.School.Term.Search(objTerm)
            If lst.Length > 0 Then
                ' When no current term is found, TermID stays unset and the payment search runs
                ' with only the school set.
                obj.TermID = lst(0).TermID
            End If
        Catch

            ' If the term search throws, the grid is left unbound.
            Return
        End Try


        Dim arr As VelveRia.Classes.Data.School.OtherPayment() = VelveRia.Classes.Data.School.OtherPayment.Search(obj)
        Me.grd.DataSource = arr
        Me.grd.DataBind()

    End Sub

    Private Sub loadCombo()
        ' Single quotes in the school ID are doubled before it is placed inside the quoted SQL
        ' literal.
        Dim SQL = "select TypeID,Type from velveria.PaymentTypes  Where SchoolID = '" & Replace((New GetUser).SchoolID, "'", "''") & "'"
        Dim U As New Utils
        U.PopulateCombos(Me.dopPaymentType, SQL)
    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The new page index is set before fillData binds, so the grid shows the requested page.
        Me.grd.PageIndex = e.NewPageIndex
        fillData()
        Me.grd.DataBind()
    End Sub

#End Region

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim currentTerm As String = ""
        Dim SchoolID As String = (New GetUser).SchoolID

        Dim G As New GenerateID("OPT", "", "OtherPayment", "PaymentID", 4, 10)
        Dim ID As String = G.getID(7, "myfinance")

        ' Substring(4) keeps everything after the fourth character, so an ID "ABCD1234" gives
        ' "OP1234"; an ID shorter than four characters throws here, outside any Try.
        Dim RecNo As String = "OP" & ID.Substring(4)


        ' Millisecond ranges from 0 to 999 and is padded by prefixZero before it is appended after
        ' a hyphen.
        RecNo = RecNo & "-" & (New Utils).prefixZero(DateTime.Now.Millisecond, 3)

        Dim objTerm As New VelveRia.Classes.Data.School.Term()
        objTerm.SchoolID = SchoolID
        objTerm.IsCurrent = True
        Dim lst As VelveRia.Classes.Data.School.Term()
        Try
            lst = VelveRia.Classes.Data.School.Term.Search(objTerm)
            ' If the search returns no rows, the user is told and nothing is saved.
            If lst.Length > 0 Then
                currentTerm = lst(0).TermID
            Else
                Alert.Show("No Current Term is settup")
                Exit Sub
            End If
        Catch

            ' A failed term search is treated the same as having no current term: nothing is
            ' saved.
            Alert.Show("No Current Term is settup")
            Exit Sub
        End Try

        ' This flag tells the Catch whether the failure came before or after Insert.
        Dim saved As Boolean = False
        Try
            Dim obj As New VelveRia.Classes.Data.School.OtherPayment()
            obj.PaymentID = ID
            obj.SchoolID = SchoolID
            obj.TermID = currentTerm
            ' Double.Parse uses the current culture. Any exception from here on ends the handler
            ' with a message that says whether Insert had saved the row.
            obj.Amount = Double.Parse(Me.txtPmtAmount.Text)
            obj.PaymentTypeID = Me.dopPaymentType.SelectedValue
            obj.Descr = Me.txtPaymentAs.Text
            obj.ReceiptNo = RecNo
            obj.CashierID = (New GetUser).GetCurrent
            ' The picked day is combined with the current time of day: a day at midnight plus
            ' 14:05 now gives that day at 14:05.
            obj.PaymentDate = Me.dbpPaymentDate.SelectedDate.Add(DateTime.Now.TimeOfDay)
            obj.Insert()
            saved = True

            printReceipt(RecNo)
            Alert.Show("Payment Submited Successfully!")
            ' The REFRESH header reloads OthPayment.aspx after one second as a fresh request,
            ' which clears the form.
            Response.AddHeader("REFRESH", "1, url='OthPayment.aspx'")
        Catch
            If saved Then
                Alert.Show("Payment saved, but the receipt could not be printed")
            Else
                Alert.Show("Payment was not saved. Please check the amount and try again")
            End If
        End Try

    End Sub

    Private Sub printReceipt(ByVal ReceiptNo As String)
        ' The current term is fetched twice, once for each field, through separate school
        ' instances.
        Dim AcademicYear As String = FieldNames.TermAccYear(New VelveRia.Classes.Utilities.school((New GetUser).SchoolID).getCurrentTerm)
        Dim Term As String = FieldNames.TermName(New VelveRia.Classes.Utilities.school((New GetUser).SchoolID).getCurrentTerm)


        ' The report receives name=value strings built from the raw textbox text and the picker's
        ' SelectedValue, not from the parsed amount or stored date.
        Dim param As String() = New String() {"PaidBy=" & Me.txtPaymentAs.Text, "PaidDate=" & Me.dbpPaymentDate.SelectedValue.ToString, "Amount=" & Me.txtPmtAmount.Text, "ReceiptNo=" & ReceiptNo, "Descr=" & Me.dopPaymentType.SelectedItem.Text, "PmtType=Other", "AcademicYear=" & AcademicYear, "Term=" & Term}

        Alert.ShowReport("Receipt", param)
    End Sub

    Protected Sub dbpPaymentDate_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' The user's pick is captured before either check can reset it, so both checks test the
        ' original date.
        Dim PaymentDate As Date = Me.dbpPaymentDate.SelectedDate
        Try
            Dim SchoolID As String = (New GetUser).SchoolID
            Dim objpmtsetting As VelveRia.Classes.Data.School.PaymentSettings = VelveRia.Classes.Data.School.PaymentSettings.Get(SchoolID)
            ' AllowBackDate is turned into a string and parsed; anything other than True or False
            ' makes Boolean.Parse throw, which sends control to the Catch.
            If Not Boolean.Parse(objpmtsetting.AllowBackDate.ToString) Then
                ' This compares against the start of today, so a pick for today is not back-dated.
                If PaymentDate < DateTime.Today Then
                    Me.dbpPaymentDate.SelectedDate = DateTime.Now
                    Me.lblDateError.Text = "Backward Date not allowed"
                End If
            End If
            If Not Boolean.Parse(objpmtsetting.AllowFutureDate.ToString) Then
                If PaymentDate > DateTime.Now Then
                    Me.dbpPaymentDate.SelectedDate = DateTime.Now
                    Me.lblDateError.Text = "Future Date not allowed"
                End If
            End If
        Catch
            ' Any failure, including missing settings, resets the date to now without setting
            ' lblDateError.
            Me.dbpPaymentDate.SelectedDate = DateTime.Now
        End Try

    End Sub
End Class
