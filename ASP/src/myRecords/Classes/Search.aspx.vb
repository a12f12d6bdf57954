' Lists the result of Students.Search() in a paged student grid, binding it on first load and
' again whenever the grid's page changes.
Partial Public Class myRecords_Classes_Search
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            Me.FillData()
        End If
    End Sub

    Protected Sub FillData()
        Dim I As VelveRia.Classes.Data.School.Students()
        I = VelveRia.Classes.Data.School.Students.Search()

        grdStudents.DataSource = I
        grdStudents.DataBind()

    End Sub

    Protected Sub grdStudents_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The new page is set before rebinding so the grid shows the requested page.
        grdStudents.PageIndex = e.NewPageIndex
        Me.FillData()
    End Sub
End Class
