' Lists the current teacher's subjects. On first load and on each page change, FillData calls
' fetchData with the CurrentTeacherSubjects name plus school and teacher parameters, then binds
' the result to the grid.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Utilities.Services

Public Class myTeacher_Classes_mySubjects
    Inherits BasePage

    Protected hdnExamTypeID As HiddenField
    Protected lbTable As Label
    Protected grd As GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            FillData()
        End If
    End Sub

    Protected Sub grd_PageIndexChanging(sender As Object, e As GridViewPageEventArgs)
        grd.PageIndex = e.NewPageIndex
        FillData()
    End Sub
    Private Sub FillData()
        Dim SchoolID As String = New GetUser().SchoolID
        Dim x As New DataUtil
        ' Names and values pair up by position, so both arrays must keep the same length and
        ' order.
        Dim selFields As String() = {"@SchoolID", "@TeacherID"}
        Dim selValues As String() = {SchoolID, New GetUser().GetCurrent}

        grd.DataSource = x.fetchData("[velveria].[CurrentTeacherSubjects]", selFields, selValues)
        grd.DataBind()
    End Sub
End Class
