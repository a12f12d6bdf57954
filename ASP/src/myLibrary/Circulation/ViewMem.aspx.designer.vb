Partial Public Class myLibrary_Circulation_ViewMem

    '''<summary>
    '''hdnMemID control.
    '''</summary>
    Protected hdnMemID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hdnMemType control.
    '''</summary>
    Protected hdnMemType As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''fmViewPassport control.
    '''</summary>
    Protected fmViewPassport As Global.System.Web.UI.WebControls.FormView

    '''<summary>
    '''pnlPassport control.
    '''</summary>
    Protected pnlPassport As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''ObjectDataSource1 control.
    '''</summary>
    Protected ObjectDataSource1 As Global.System.Web.UI.WebControls.ObjectDataSource

    '''<summary>
    '''lblName control.
    '''</summary>
    Protected lblName As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblAddress control.
    '''</summary>
    Protected lblAddress As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblCardNum control.
    '''</summary>
    Protected lblCardNum As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblClassification control.
    '''</summary>
    Protected lblClassification As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblPhone control.
    '''</summary>
    Protected lblPhone As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblEmail control.
    '''</summary>
    Protected lblEmail As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''plStats control.
    '''</summary>
    Protected plStats As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''txtCheckBarCode control.
    '''</summary>
    Protected txtCheckBarCode As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnCheckout control.
    '''</summary>
    Protected btnCheckout As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''grdCheckoutList control.
    '''</summary>
    Protected grdCheckoutList As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''txtHoldBarcode control.
    '''</summary>
    Protected txtHoldBarcode As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnHold control.
    '''</summary>
    Protected btnHold As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''grdHoldList control.
    '''</summary>
    Protected grdHoldList As Global.System.Web.UI.WebControls.GridView

End Class
