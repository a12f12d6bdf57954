' Lets an admin list, add, rename and delete option components, and set whether a component is
' enabled for a chosen school. The hidden field hdnID carries the component ID across postbacks.
' getDetail fills it from the query string, btnSave_Click reads it to choose between insert and
' update, and btnSaveSetup_Click reads it to link the setup row. A "Pe" query parameter shows the
' setup panel for that component.
Partial Class iAdmin_Comp_Default
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The combo, grid and form load only on the first GET; postbacks rely on view state.
        If Not IsPostBack Then
            loadCombo()
            fillData()
            ' Any lookup failure here is swallowed, leaving the text box and hidden ID empty while
            ' the page still renders.
            Try
                Dim ID As String = Request.QueryString("ID")
                Dim edit As String = Request.QueryString("Pe")
                If ID IsNot Nothing AndAlso ID.Length > 0 Then
                    getDetail(ID)
                End If
                ' Only the presence of "Pe" matters here, so even an empty value opens the setup
                ' panel.
                If edit IsNot Nothing Then
                    editPermission(ID)
                End If
            Catch pe As Exception
                'do nothing
            End Try
            txtComponent.Focus()
        End If
    End Sub

    Private Sub loadCombo()
        Dim sqlstmt As String = "Select SchoolID, [Name] School from velveria.School"
        Dim [myclass] As New VelveRia.Classes.Utilities.Utils
        [myclass].PopulateCombos(dopSchool, sqlstmt)
    End Sub

    Private Sub getDetail(ByVal ID As String)
        Dim Comp As VelveRia.Classes.Data.School.OptComponents = VelveRia.Classes.Data.School.OptComponents.Get(ID)
        txtComponent.Text = Comp.Component
        hdnID.Value = Comp.CompID
    End Sub

    Private Sub editPermission(ByVal ID As String)
        Dim Comp As VelveRia.Classes.Data.School.OptComponents = VelveRia.Classes.Data.School.OptComponents.Get(ID)
        lblComp.Text = Comp.Component
        Panel1.Visible = True
    End Sub

    Protected Sub btnSave_Click(sender As Object, e As EventArgs)
        Dim Comp As New VelveRia.Classes.Data.School.OptComponents
        ' An empty hdnID means a new component, whose ID gets the "CP" prefix from GenerateID.
        If hdnID.Value.Length > 0 Then
            Comp.CompID = hdnID.Value
        Else
            ' generate component code
            Dim auto As New VelveRia.Classes.Utilities.GenerateID("CP", "", "OptComponents", "CompID", 3, 4)
            Comp.CompID = auto.getID(3, "velveria")
        End If
        Comp.Component = txtComponent.Text
        ' The same hdnID test as above picks Insert for a new record and Update for an existing
        ' one.
        If hdnID.Value.Length <= 0 Then
            Comp.Insert()
        Else
            Comp.Update()
        End If
        VelveRia.Classes.Utilities.Alert.Show("Saved Successfully")
        fillData()
        ' hdnID is not cleared here, so later saves on this page keep updating the same component
        ' rather than creating new ones.
        txtComponent.Text = ""
        txtComponent.Focus()
    End Sub

    Private Sub fillData()
        Dim list As VelveRia.Classes.Data.School.OptComponents() = VelveRia.Classes.Data.School.OptComponents.Search
        grd.DataSource = list
        grd.DataBind()
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        ' Reads the first DataKeys value, so the grid's DataKeyNames must put the component ID
        ' first.
        Dim id As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Dim Comp As VelveRia.Classes.Data.School.OptComponents = VelveRia.Classes.Data.School.OptComponents.Get(id)
        'delete
        Try
            Comp.Delete()
            fillData()
        Catch ex As Exception
            ' On failure the grid is not reloaded, so the row stays visible.
            VelveRia.Classes.Utilities.Alert.Show("The component could not be deleted.")
        End Try
    End Sub

    Protected Sub btnSaveSetup_Click(sender As Object, e As EventArgs)
        Dim setup As New VelveRia.Classes.Data.School.OptCompSetup
        ' With no ID loaded from the query string, hdnID is empty and the setup row gets an empty
        ' CompID.
        setup.CompID = hdnID.Value
        setup.SchoolID = dopSchool.SelectedValue
        ' radEnabled values must parse as Boolean. With no selection, the user is asked to choose one.
        If String.IsNullOrEmpty(radEnabled.SelectedValue) Then
            VelveRia.Classes.Utilities.Alert.Show("Please choose whether the component is enabled.")
            Exit Sub
        End If
        setup.Enabled = Convert.ToBoolean(radEnabled.SelectedValue)
        ' Update is tried first, and any exception falls back to Insert. An error from Insert is
        ' not caught here.
        Try
            setup.Update()
        Catch ex As Exception
            setup.Insert()
        End Try
        VelveRia.Classes.Utilities.Alert.Show("Saved Successfully")
        Panel1.Visible = False
    End Sub

End Class
