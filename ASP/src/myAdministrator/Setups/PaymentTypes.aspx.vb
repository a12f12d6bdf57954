''' <summary>
''' Serves a page that keeps the payment types of the current user's school. It lists them in a grid
''' and edits or deletes them. On first load it binds the school's types and, if an ID query string
''' is present, loads that type into the form. The hidden field hdnID marks edit mode. If it is
''' non-empty, Save updates that type; if it is empty, Save generates a new ID and inserts. Save and
''' delete both rebind the grid. Clearing the form resets hdnID, so the next Save inserts.
''' </summary>
Public Class myAdministrator_Setups_PaymentTypes
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnID As System.Web.UI.WebControls.HiddenField
    Protected lbTable As System.Web.UI.WebControls.Label
    Protected lblinform As System.Web.UI.WebControls.Label
    Protected lbTitle As System.Web.UI.WebControls.Label
    Protected txtType As System.Web.UI.WebControls.TextBox
    Protected RequiredFieldValidator1 As System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnSave As System.Web.UI.WebControls.Button
    Protected grd As System.Web.UI.WebControls.GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            fillData()
            ' Any exception while loading the requested type is discarded, and focus is still set
            ' on the text box afterwards.
            Try
                Dim ID As String = Request.QueryString("ID")
                If ID IsNot Nothing AndAlso ID.Length > 0 Then
                    getDetail(ID)
                End If

            Catch

            End Try
            txtType.Focus()
        End If

    End Sub
    Private Sub getDetail(ByVal ID As String)
        Dim user As New VelveRia.Classes.Utilities.GetUser
        Dim schoolID As String = user.SchoolID

        Dim pay As VelveRia.Classes.Data.School.PaymentTypes
        pay = VelveRia.Classes.Data.School.PaymentTypes.Get(ID, schoolID)
        txtType.Text = pay.Type
        ' Storing the loaded TypeID in hdnID puts the form into update mode.
        hdnID.Value = pay.TypeID

    End Sub

    Private Sub fillData()
        ' The search takes a PaymentTypes object as its criteria with only SchoolID set, so the
        ' grid lists the current school's types.
        Dim search As New VelveRia.Classes.Data.School.PaymentTypes
        search.SchoolID = (New VelveRia.Classes.Utilities.GetUser).SchoolID
        Dim i() As VelveRia.Classes.Data.School.PaymentTypes
        i = VelveRia.Classes.Data.School.PaymentTypes.Search(search)

        grd.DataSource = i
        grd.DataBind()
    End Sub

    Private Sub clear()
        hdnID.Value = ""
        txtType.Text = ""

        txtType.Focus()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim save As New VelveRia.Classes.Data.School.PaymentTypes
        save.SchoolID = (New VelveRia.Classes.Utilities.GetUser).SchoolID
        Dim str As New VelveRia.Classes.Utilities.StringFunctions

        If hdnID.Value.Length > 0 Then
            save.TypeID = hdnID.Value

        Else
            ' The ID generator's arguments are passed exactly as they stand.
            Dim genID As New VelveRia.Classes.Utilities.GenerateID("PT", "", "PaymentTypes", "TypeID", 3, 4)
            save.TypeID = genID.getID(2, "velveria")

        End If

        save.Type = txtType.Text

        If hdnID.Value.Length <= 0 Then
            save.Insert()

        Else
            save.Update()

        End If

        ' The alert appears after both the insert path and the update path.
        VelveRia.Classes.Utilities.Alert.Show("Saved Successfully")


        ' Clearing returns the form to insert mode, so the next Save cannot overwrite the record
        ' just saved.
        clear()
        fillData()

    End Sub


    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim schoolID As String = (New VelveRia.Classes.Utilities.GetUser).SchoolID

        ' Uses the first data key of the deleted row as the type ID.
        Dim typeID As String = grd.DataKeys(e.RowIndex).Values(0).ToString()
        Dim delete As VelveRia.Classes.Data.School.PaymentTypes
        delete = VelveRia.Classes.Data.School.PaymentTypes.Get(typeID, schoolID)
        delete.Delete()
        ' If the deleted type is the one open in the form, the form is reset so that a later Save
        ' inserts instead of updating the removed record.
        If hdnID.Value = typeID Then
            clear()
        End If

        fillData()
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
