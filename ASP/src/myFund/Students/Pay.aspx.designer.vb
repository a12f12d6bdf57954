Partial Public Class myFund_Students_Pay

    '''<summary>
    '''hdnTermID control.
    '''</summary>
    Protected hdnTermID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hdnClassID control.
    '''</summary>
    Protected hdnClassID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hdnBTermID control.
    '''</summary>
    Protected hdnBTermID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hdnStudentID control.
    '''</summary>
    Protected hdnStudentID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''lblError control.
    '''</summary>
    Protected lblError As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''pnlError control.
    '''</summary>
    Protected pnlError As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''lbTable control.
    '''</summary>
    Protected lbTable As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblinform control.
    '''</summary>
    Protected lblinform As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtStudentID control.
    '''</summary>
    Protected txtStudentID As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator2 control.
    '''</summary>
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''btnFind control.
    '''</summary>
    Protected btnFind As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''txtName control.
    '''</summary>
    Protected txtName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''stdPic control.
    '''</summary>
    Protected stdPic As Global.Controls_sPassTable

    '''<summary>
    '''pnlPic control.
    '''</summary>
    Protected pnlPic As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''txtClass control.
    '''</summary>
    Protected txtClass As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtTerm control.
    '''</summary>
    Protected txtTerm As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtAccyear control.
    '''</summary>
    Protected txtAccyear As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''lblBal control.
    '''</summary>
    Protected lblBal As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtBalance control.
    '''</summary>
    Protected txtBalance As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''pnlDisplay control.
    '''</summary>
    Protected pnlDisplay As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''lblPSchInfo control.
    '''</summary>
    Protected lblPSchInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtPmtAmount control.
    '''</summary>
    Protected txtPmtAmount As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RangeValidator1 control.
    '''</summary>
    Protected RangeValidator1 As Global.System.Web.UI.WebControls.RangeValidator

    '''<summary>
    '''RequiredFieldValidator3 control.
    '''</summary>
    Protected RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtPaymentAs control.
    '''</summary>
    Protected txtPaymentAs As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''reqAmt control.
    '''</summary>
    Protected reqAmt As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''drpPaymentType control.
    '''</summary>
    Protected drpPaymentType As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''reqPyType control.
    '''</summary>
    Protected reqPyType As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtpayee control.
    '''</summary>
    Protected txtpayee As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''reqPayee control.
    '''</summary>
    Protected reqPayee As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''drpBank control.
    '''</summary>
    Protected drpBank As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''txtpaymentVoucher control.
    '''</summary>
    Protected txtpaymentVoucher As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''lblBeginDate control.
    '''</summary>
    Protected lblBeginDate As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''dbpPaymentDate control.
    '''</summary>
    Protected dbpPaymentDate As Global.BasicFrame.WebControls.BasicDatePicker

    '''<summary>
    '''reqDate control.
    '''</summary>
    Protected reqDate As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lblDateError control.
    '''</summary>
    Protected lblDateError As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''btnPay control.
    '''</summary>
    Protected btnPay As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''pnlPayment control.
    '''</summary>
    Protected pnlPayment As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property
End Class
