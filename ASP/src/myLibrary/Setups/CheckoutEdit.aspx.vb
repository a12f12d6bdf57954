' Edits one checkout privilege. Page_Load copies the ChargeID and TypeID query values into hidden
' fields and shows the matching media and member type descriptions, along with any stored limits.
' btnSubmit_Click saves the two limits by trying an insert first and falling back to an update.
Imports System.Data.SqlClient

Partial Class myLibrary_Setups_CheckoutEdit
    Inherits VelveRia.Classes.Utilities.BasePage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then

            Dim chargeid As String = Request.QueryString("ChargeID")
            Dim typeid As String = Request.QueryString("TypeID")

            ' The hidden fields keep both ids across the postback, because btnSubmit_Click reads
            ' them from here.
            hdnMatType.Value = chargeid
            hdnMemClass.Value = typeid

            'Fill fields with data
            fillFields(typeid, chargeid)

        End If
    End Sub

    Protected Sub btnSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        'Save Checkout Privilege
        Dim cp As New VelveRia.Classes.Data.Library.CheckoutPriv
        cp.CheckID = hdnMatType.Value
        cp.TypeID = hdnMemClass.Value
        cp.ChkLimit = Convert.ToInt32(txtChkLimit.Text)
        cp.RenLimit = Convert.ToInt32(txtRenLimit.Text)

        Try
            'Insert
            cp.Insert()
            ' False keeps Redirect from aborting the thread inside the Try; otherwise the abort
            ' exception would reach the Catch and run an update after a successful insert.
            Response.Redirect("CheckoutPriv_List.aspx", False)
        Catch
            'Update
            cp.Update()
            Response.Redirect("CheckoutPriv_List.aspx")
        End Try

    End Sub

    Private Sub fillFields(ByVal typeid As String, ByVal memType As String)
        'Fill fields with data
        Dim mType As VelveRia.Classes.Data.Library.MediaTypes
        mType = VelveRia.Classes.Data.Library.MediaTypes.Get(typeid)
        lblMaterialType.Text = mType.Description

        'Member Type
        Dim member As VelveRia.Classes.Data.Library.MemberTypes
        member = VelveRia.Classes.Data.Library.MemberTypes.Get(memType)
        lblMemberClass.Text = member.Description

        Try
            'Checkout Privilege
            Dim cp As VelveRia.Classes.Data.Library.CheckoutPriv
            cp = VelveRia.Classes.Data.Library.CheckoutPriv.Get(memType, typeid)
            txtChkLimit.Text = cp.ChkLimit.ToString
            txtRenLimit.Text = cp.RenLimit.ToString
            txtChkLimit.Focus()

        Catch
            ' When no stored privilege is found or the lookup fails, both limits start at zero.
            txtChkLimit.Text = "0"
            txtRenLimit.Text = "0"
            txtChkLimit.Focus()

        End Try


    End Sub
End Class
