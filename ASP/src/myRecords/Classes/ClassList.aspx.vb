' Shows a paged grid of class list rows for the current user's school, filtered by the class and
' dormitory chosen in two drop-downs. On first load both lists are filled from the school's
' Classes and Dormitory tables and the grid is bound. Every later change of class, dormitory or
' grid page, and the save button, re-runs FillData, which reads the current selections and rebinds
' the grid.
Imports System.Web.UI.WebControls

Partial Public Class myRecords_Classes_ClassList
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then

            Me.fillCombo()
        End If
    End Sub

    Private Sub fillCombo()
        Dim qry As String = " Select ClassID,ClassName from velveria.Classes where SchoolID = '" + (New VelveRia.Classes.Utilities.GetUser()).SchoolID + "'"
        Dim dorm As String = "Select DormID, Dormitory from velveRia.Dormitory where SchoolID = '" & (New VelveRia.Classes.Utilities.GetUser()).SchoolID & "'"
        Dim fill As New VelveRia.Classes.Utilities.Utils
        fill.PopulateCombos(dopClass, qry)
        fill.PopulateCombos(drpDorm, dorm)
        ' This runs after both lists are filled, so the first grid binding uses their initial
        ' selections.
        Call FillData()
    End Sub
    Private Sub FillData()
        Dim schoolID As String = (New VelveRia.Classes.Utilities.GetUser()).SchoolID
        Dim classesManager As New VelveRia.Classes.Utilities.ClassesManager
        Dim classID As String = ""
        Dim dormID As String = ""
        ' An empty selection is passed to getClassList as Nothing rather than as an empty string.
        If String.IsNullOrEmpty(dopClass.SelectedValue) Then classID = Nothing Else classID = dopClass.SelectedValue
        If String.IsNullOrEmpty(drpDorm.SelectedValue) Then dormID = Nothing Else dormID = drpDorm.SelectedValue


        Dim dt As DataTable = classesManager.getClassList(Nothing, classID, dormID)
        grd.DataSource = dt

        grd.DataBind()
    End Sub

    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call FillData()
    End Sub
    Protected Sub drpDorm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call FillData()
    End Sub


    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Call FillData()
    End Sub


    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The new page index must be set before FillData rebinds; otherwise the grid would redraw
        ' the old page.
        grd.PageIndex = e.NewPageIndex
        Call FillData()
    End Sub
    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' On hover, the row's current background is saved in a custom property so that
            ' onmouseout can restore it exactly.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub


End Class
