Option Strict On
Option Explicit On

Partial Public Class myLibrary_Cataloging_Biblio_Add

    '''<summary>
    '''hdnBibID control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected hdnBibID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hdnEdit control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected hdnEdit As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''dopMaterialType control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected dopMaterialType As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''dopCollection control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected dopCollection As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''txtCallNum1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtCallNum1 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''reqCallNum control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected reqCallNum As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtCallNum2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtCallNum2 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtCallNum3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtCallNum3 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''chkOpac control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected chkOpac As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''txtTitle control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtTitle As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''reqTitle control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected reqTitle As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtTitleRem control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtTitleRem As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtResStatement control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtResStatement As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtPersName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtPersName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''reqPers control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected reqPers As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtTopicalTerm control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtTopicalTerm As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtfEdStatement250a control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtfEdStatement250a As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtfControlNum010a control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtfControlNum010a As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtfISBN020a control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtfISBN020a As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtfLibCongressClass050a control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtfLibCongressClass050a As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtfLibCongressItem050b control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtfLibCongressItem050b As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtfDeweyClass082a control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtfDeweyClass082a As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtfDeweyEdition0822 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtfDeweyEdition0822 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtfPubPlace260a control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtfPubPlace260a As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtfPubName260b control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtfPubName260b As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtfPubDate260c control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtfPubDate260c As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtfSummary520a control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtfSummary520a As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtfPhysDesc300a control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtfPhysDesc300a As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtfAvailState020c control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtfAvailState020c As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtfPurPrice541h control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtfPurPrice541h As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnSubmit control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected btnSubmit As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property
End Class
