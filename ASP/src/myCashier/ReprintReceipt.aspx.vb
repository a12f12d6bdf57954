' Lets a cashier find past fee payments and reprint a chosen receipt as a report. Payments can be
' found by student ID, school year and term, or directly by receipt number. Page_Load fills the
' year list on first load, and a year change fills the term list. fillList searches FeesPayment
' with the student, term and optional receipt number, then binds the grid. btnFindReceipt_Click
' chains these steps to set the student, year and term from one receipt. Selecting a grid row
' turns its data keys into name=value pairs for Alert.ShowReport.
Imports VelveRia.Classes.Utilities
Imports System.Web.Security
Imports VelveRia.Classes.Data
Imports System.Data

Public Class myCashier_ReprintReceipt
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnID As Global.System.Web.UI.WebControls.HiddenField
    Protected lblError As Global.System.Web.UI.WebControls.Label
    Protected pnlError As Global.System.Web.UI.WebControls.Panel
    Protected lbTable As Global.System.Web.UI.WebControls.Label
    Protected lblinform As Global.System.Web.UI.WebControls.Label
    Protected txtStudentID As Global.System.Web.UI.WebControls.TextBox
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnFind As Global.System.Web.UI.WebControls.Button
    Protected txtReceiptNo As Global.System.Web.UI.WebControls.TextBox
    Protected RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnFindReceipt As Global.System.Web.UI.WebControls.Button
    Protected lblPSchInfo As Global.System.Web.UI.WebControls.Label
    Protected txtName As Global.System.Web.UI.WebControls.TextBox
    Protected lbTitle As Global.System.Web.UI.WebControls.Label
    Protected dopSchYear As Global.System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator4 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected lblProg As Global.System.Web.UI.WebControls.Label
    Protected dopTerm As Global.System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnGetFees As Global.System.Web.UI.WebControls.Button
    Protected grd As Global.System.Web.UI.WebControls.GridView
    Protected pnlDisplay As Global.System.Web.UI.WebControls.Panel

    ''' <summary>
    ''' CType throws InvalidCastException if the context holds a profile of another type.
    ''' </summary>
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

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only on first load, so a postback does not rebuild the list and lose the chosen year.
        If Not IsPostBack Then
            loadSchoolYear()
        End If
    End Sub
    Private Sub loadSchoolYear()
        ' Single quotes in the school ID are doubled so the value stays inside its string literal;
        ' ordering by isCurrent DESC puts the current year's rows first.
        Dim str = "Select YearID,AcademicYear from velveRia.SchoolYear where SchoolID = '" + Replace(New GetUser().SchoolID, "'", "''") + "' order by isCurrent DESC"
        Dim u As New Utils
        u.PopulateCombos(dopSchYear, str)
    End Sub
    Private Sub loadTerms()

        ' Cleared first so terms from the previously chosen year are not left behind.
        dopTerm.Items.Clear()
        Dim str = "select TermID,TermName from velveria.Term where YearID='" + Replace(dopSchYear.SelectedValue, "'", "''") + "'"
        Dim u As New Utils
        u.PopulateCombos(dopTerm, str)

    End Sub
    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        grd.PageIndex = e.NewPageIndex
        ' The grid's data source is not kept across postbacks, so the search runs again for the
        ' new page index.
        fillList(txtReceiptNo.Text)
        grd.DataBind()
    End Sub
    Private Sub fillList(ByVal ReceiptNo As String)
        Dim p As New VelveRia.Classes.Data.School.FeesPayment
        p.SchoolID = New GetUser().SchoolID
        p.StudentID = txtStudentID.Text
        p.TermID = dopTerm.SelectedValue
        ' An empty box leaves ReceiptNo unset, so the receipt number is not added to the search.
        If Not String.IsNullOrEmpty(ReceiptNo) Then
            p.ReceiptNo = ReceiptNo
        End If

        Dim s() As VelveRia.Classes.Data.School.FeesPayment = VelveRia.Classes.Data.School.FeesPayment.Search(p)
        grd.DataSource = s
        grd.DataBind()


    End Sub
    Protected Sub btnGetFees_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        fillList(txtReceiptNo.Text)


    End Sub

    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' GetStdDetails
        Dim SchoolID = New GetUser().SchoolID
        Try

            Dim st As VelveRia.Classes.Data.School.Students = VelveRia.Classes.Data.School.Students.Get(txtStudentID.Text, SchoolID)
            pnlDisplay.Visible = True

            ' With surname A, first name B and other name C this gives "A, B C". If Students.Get
            ' fails or returns Nothing, reading Surname throws and the catch shows the error
            ' panel.
            txtName.Text = st.Surname & ", " & st.FirstName & " " & st.OtherName

        Catch
            pnlError.Visible = True
            lblError.Text = "StudentID could not be found"
        End Try

    End Sub
    Protected Sub dopSchYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        loadTerms()
    End Sub
    Protected Sub grd_SelectedIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSelectEventArgs)
        Try
            ' Data keys are read by position, 0 to 10 with 2 unused, so these indexes must match
            ' the grid's DataKeyNames order.
            Dim SchoolID As String = grd.DataKeys(e.NewSelectedIndex).Values(0).ToString
            Dim RefNo As String = grd.DataKeys(e.NewSelectedIndex).Values(1).ToString
            Dim amt As String = grd.DataKeys(e.NewSelectedIndex).Values(3).ToString
            Dim PDate As String = grd.DataKeys(e.NewSelectedIndex).Values(4).ToString
            Dim descr As String = grd.DataKeys(e.NewSelectedIndex).Values(5).ToString
            Dim PaidBy As String = grd.DataKeys(e.NewSelectedIndex).Values(6).ToString
            Dim cashier As String = grd.DataKeys(e.NewSelectedIndex).Values(7).ToString
            Dim bal As Double? = Nothing
            Dim BankID As String = ""
            Dim PayVoucherNo As String = ""
            ' Keys 8 to 10 are optional. Once one step fails the rest are skipped: if key 8 does
            ' not parse, bal stays Nothing and BankID stays empty. bal.ToString() then yields an
            ' empty string.
            Try
                bal = Double.Parse(grd.DataKeys(e.NewSelectedIndex).Values(8).ToString)
                BankID = grd.DataKeys(e.NewSelectedIndex).Values(9).ToString
                PayVoucherNo = grd.DataKeys(e.NewSelectedIndex).Values(10).ToString

            Catch

            End Try
            Dim Bankname As String = ""
            ' A failed bank lookup, including one with an empty BankID, leaves Bankname empty.
            Try
                Dim b As VelveRia.Classes.Data.School.Banks = VelveRia.Classes.Data.School.Banks.Get(BankID, New GetUser().SchoolID)
                Bankname = b.BankName
            Catch

            End Try
            Dim dt As DataTable = New StudentFees().getItemizedRpt(RefNo)
            ' Set through the type name, so the table is stored on StudentFees rather than on one
            ' instance.
            StudentFees.toItemizedReceipt = dt
            Dim clsMgr As New ClassesManager

            ' Term and AcademicYear are looked up by school ID alone; the student ID is
            ' upper-cased before it is sent.
            Dim str() As String = New String() {"PaidBy=" + PaidBy, "PaidDate=" + PDate, "Amount=" & amt, "ReceiptNo=" & RefNo, "Descr=" & descr, "Bal=" & bal.ToString(), "StudentID=" & txtStudentID.Text.ToUpper, "Name=" & txtName.Text, "Class=" + clsMgr.getStdClassName(txtStudentID.Text, SchoolID), "Term=" + FieldNames.TermName(SchoolID), "AcademicYear=" + FieldNames.TermAccYear(SchoolID), "Reprinted=Reprint", "Cashier=" + cashier, "BankName=" + Bankname, "PaymentVoucher=" + PayVoucherNo}
            If StudentFees.isItemized() Then
                Alert.ShowReport("ItemizedReceipt", str)
            Else
                Alert.ShowReport("Receipt", str)
            End If

        Catch
            Alert.Show("Critical Error.Cannot Print this receipt! Please Contact System Administrator")
        End Try
    End Sub

    Protected Sub btnFindReceipt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim SchoolID = New GetUser().SchoolID
        Try
            Dim p As New VelveRia.Classes.Data.School.FeesPayment
            p.SchoolID = SchoolID
            p.ReceiptNo = txtReceiptNo.Text
            Dim rcp() As VelveRia.Classes.Data.School.FeesPayment = VelveRia.Classes.Data.School.FeesPayment.Search(p)
            ' Only the first match, rcp(0), is used.
            If rcp.Length > 0 Then
                txtStudentID.Text = rcp(0).StudentID
                dopSchYear.SelectedValue = FieldNames.TermAccYearID(rcp(0).TermID)
                ' loadTerms must run before dopTerm.SelectedValue is set, because a value missing
                ' from the list throws. That failure lands in the catch, which reports the receipt
                ' as not found.
                loadTerms()
                btnFind_Click(sender, e)
                dopTerm.SelectedValue = rcp(0).TermID
                fillList(txtReceiptNo.Text)
            Else
                pnlError.Visible = True
                lblError.Text = "Receipt No could not be found"
            End If


        Catch
            pnlError.Visible = True
            lblError.Text = "Receipt No could not be found"
        End Try

    End Sub

End Class
