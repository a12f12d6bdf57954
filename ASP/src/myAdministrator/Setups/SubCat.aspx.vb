' Admin page that maintains sub-categories. It lists them in a grid, loads one into the form when
' an ID arrives on the query string, and saves or deletes through the SubCategory type, passing
' each call the school ID taken from GetUser. The hidden field hdnID carries the record being
' edited across postbacks, and an empty value means a new record. After each save or delete,
' fillData rebinds the grid so it shows the stored rows.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities

Public Class myAdministrator_Setups_SubCat
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnID As Global.System.Web.UI.WebControls.HiddenField
    Protected lbTable As Global.System.Web.UI.WebControls.Label
    Protected lblinform As Global.System.Web.UI.WebControls.Label
    Protected lbTitle As Global.System.Web.UI.WebControls.Label
    Protected txtCategory As Global.System.Web.UI.WebControls.TextBox
    Protected reqCat As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected lblSort As Global.System.Web.UI.WebControls.Label
    Protected txtSort As Global.System.Web.UI.WebControls.TextBox
    Protected btnSave As Global.System.Web.UI.WebControls.Button
    Protected grd As Global.System.Web.UI.WebControls.GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            fillData()

            ' Any exception while loading the requested record is swallowed, so an unknown ID
            ' leaves the form empty.
            Try
                Dim subCatID = Request.QueryString("ID")
                If subCatID IsNot Nothing AndAlso subCatID.Length > 0 Then
                    getDetail(subCatID)
                End If
            Catch

            End Try


            Me.txtCategory.Focus()
        End If
    End Sub

    Private Sub getDetail(ByVal subCatID As String)
        Dim schoolID = New GetUser().SchoolID
        Dim TCat As SubCategory = SubCategory.Get(subCatID, schoolID)
        Me.txtCategory.Text = TCat.Category
        ' Storing the loaded ID in hdnID makes btnSave_Click update this record instead of
        ' inserting a new one.
        hdnID.Value = TCat.SubCatID
        Me.txtSort.Text = TCat.SortIndex.ToString

    End Sub

    Private Sub fillData()
        Dim obj As New SubCategory
        obj.SchoolID = New GetUser().SchoolID

        Dim sc() As SubCategory = SubCategory.Search(obj)


        grd.DataSource = sc
        grd.DataBind()
    End Sub

    Private Sub clear()
        ' Emptying hdnID puts the form back into insert mode for the next save.
        hdnID.Value = ""
        Me.txtCategory.Text = ""
        Me.txtSort.Text = ""
        Me.txtCategory.Focus()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim schoolID As String = New GetUser().SchoolID
        Dim tcat As New SubCategory
        tcat.SchoolID = schoolID
        Dim sf As New StringFunctions
        ' A non-empty hdnID means an existing record is being edited and its ID is kept. Otherwise
        ' a new ID is generated.
        If hdnID.Value.Length > 0 Then
            tcat.SubCatID = hdnID.Value

        Else
            Dim idGen As New GenerateID("SC", "", "SubCategory", "SubCatID", 3, 4)
            tcat.SubCatID = idGen.getID(2, "velveria")

        End If

        tcat.Category = txtCategory.Text

        ' If getIntValue throws, the user is alerted and the method exits before anything is
        ' inserted or updated.
        Try
            Dim uts As New Utils
            Dim in1 As Integer
            in1 = uts.getIntValue(txtSort)
            tcat.SortIndex = in1
        Catch
            Alert.Show("Sort Index accepts Integers")
            Exit Sub
        End Try


        ' The same hdnID test as above picks Insert for a new record and Update for an existing
        ' one.
        If hdnID.Value.Length <= 0 Then
            tcat.Insert()
        Else
            tcat.Update()
        End If
        Alert.Show("Saved Successfully")
        clear()
        fillData()


    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim schoolID As String = New GetUser().SchoolID
        ' The first DataKeys value of the row being deleted is used as the sub-category ID.
        Dim mySubCatID As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Dim tcat As SubCategory = SubCategory.Get(mySubCatID, schoolID)
        tcat.Delete()
        ' If the deleted record is the one open in the form, the form is cleared so a later save
        ' cannot update the removed record.
        If hdnID.Value = mySubCatID Then
            clear()
        End If
        fillData()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        ' Only data rows get the hover effect. The row's previous background is kept in
        ' originalstyle so that mouseout can restore it.
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If

    End Sub

    ''' <summary>
    ''' Casts the context profile to DefaultProfile, hiding the base member of the same name.
    ''' </summary>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property
End Class
