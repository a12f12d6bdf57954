' Manages a school's payment types through a grid of existing types, one text box, and a hidden ID
' that decides between insert and update. getDetail fills the box and the hidden ID from an ID in
' the query string. btnSave_Click generates an ID and inserts when the hidden ID is empty, and
' updates when it is set. clear then empties the hidden ID so that the next save adds a new type.
' Deleting and paging both rebind the grid through fillData.
Imports VelveRia.Classes.Utilities

Imports System
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia.Classes
Imports VelveRia.Classes.Data.School


Partial Class myFinance_Setups_PaymentTypes
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            fillData()

            Try

                Dim queryID = Request.QueryString("ID")
                If Not String.IsNullOrEmpty(queryID) Then
                    getDetail(queryID)
                End If
            Catch ex As Exception
                ' getDetail sets hdnID last, so a failed load leaves the form in insert mode.
                Alert.Show("The selected payment type could not be loaded.")
            End Try
            txtType.Focus()
        End If


    End Sub

    Private Sub getDetail(ByVal ID As String)
        Dim schid As String = (New GetUser).SchoolID
        Dim Y As VelveRia.Classes.Data.School.PaymentTypes = VelveRia.Classes.Data.School.PaymentTypes.Get(ID, schid)

        txtType.Text = Y.Type
        hdnID.Value = Y.TypeID
    End Sub

    Private Sub fillData()
        Dim b As New VelveRia.Classes.Data.School.PaymentTypes
        b.SchoolID = (New GetUser).SchoolID
        Dim V() As VelveRia.Classes.Data.School.PaymentTypes = VelveRia.Classes.Data.School.PaymentTypes.Search(b)
        grd.DataSource = V
        grd.DataBind()

    End Sub

    Private Sub clear()
        hdnID.Value = ""
        txtType.Text = ""
        txtType.Focus()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim bs As New VelveRia.Classes.Data.School.PaymentTypes
        bs.SchoolID = (New GetUser).SchoolID
        Dim sfu As New StringFunctions


        If hdnID.Value.Length > 0 Then
            bs.TypeID = hdnID.Value

        Else
            ' New types get an ID with the "PT" prefix, generated against the TypeID column of
            ' PaymentTypes.
            Dim gen As New GenerateID("PT", "", "PaymentTypes", "TypeID", 3, 4)
            bs.TypeID = gen.getID(2, "velveria")

        End If


        bs.Type = txtType.Text

        ' This must be the same hdnID test as above, so that a generated ID is only ever inserted.
        If hdnID.Value.Length <= 0 Then
            bs.Insert()
        Else
            bs.Update()
        End If
        Alert.Show("Saved Successfully")
        clear()
        fillData()
    End Sub
    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim sID As String = (New GetUser).SchoolID
        Dim ID As String = grd.DataKeys(e.RowIndex).Values(0).ToString()

        ' The type is looked up within the user's school before it is deleted.
        Dim b As VelveRia.Classes.Data.School.PaymentTypes = VelveRia.Classes.Data.School.PaymentTypes.Get(ID, sID)
        b.Delete()
        ' If the deleted type is the one being edited, the form is cleared so that a later save
        ' does not update the removed row.
        If hdnID.Value = ID Then
            clear()
        End If

        fillData()
    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs)
        ' The grid needs its data source again on every postback, so paging rebinds through
        ' fillData.
        grd.PageIndex = e.NewPageIndex
        fillData()
    End Sub

    ' Creates Mouseover -Mouseout effect for gridviews
    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As GridViewRowEventArgs)

        If e.Row.RowType = DataControlRowType.DataRow Then

            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")

        End If

    End Sub

End Class
