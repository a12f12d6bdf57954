' Shows a teacher a grid of class members, filtered by class and dormitory. On the first request,
' fillCombo loads the teacher's classes for the school's current term and the school's dormitories
' into the two lists, then binds the grid. After that, every event rebinds the grid through
' FillData, reading the current selections: a list change, the save button or a page change.
Imports VelveRia.Classes
Imports VelveRia.Classes.Utilities
Imports System.Data

Imports System.Web.UI.WebControls

Partial Class myTeacher_Classes_ClassList
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The lists are built only on the first request, so postbacks rely on view state to keep
        ' their items and selections.
        If Not IsPostBack Then
            fillCombo()
        End If
    End Sub
    Private Sub fillCombo()
        Dim schid As String = (New Utilities.GetUser).SchoolID
        ' This only returns classes linked to the current teacher in this school's current term.
        Dim sql As String = " Select cl.ClassID,cl.ClassName from velveria.ClassesTeacherHistory ch  inner join velveria.classes cl on cl.ClassID=ch.ClassID where ch.SchoolID = '" + schid + "' and ch.TeacherID='" + (New Utilities.GetUser).GetCurrent + "' AND ch.TermID='" & (New Utilities.school(schid)).getCurrentTerm & "'"
        Dim sqlDorm As String = "Select DormID, Dormitory from velveRia.Dormitory where SchoolID = '" + schid + "'"

        Dim utils As New Utils
        utils.PopulateCombos(dopClass, sql)
        utils.PopulateCombos(drpDorm, sqlDorm)
        ' FillData reads both lists' selections, so it must run after they are populated.
        FillData()
    End Sub
    Private Sub FillData()
        Dim schid As String = (New Utilities.GetUser).SchoolID
        Dim classManager As New ClassesManager
        Dim classID As String = ""
        Dim dorm As String = ""
        classID = dopClass.SelectedValue
        ' An empty dormitory selection reaches getClassList as Nothing instead of an empty string.
        If String.IsNullOrEmpty(drpDorm.SelectedValue) Then
            dorm = Nothing
        Else
            dorm = drpDorm.SelectedValue
        End If
        Dim tb As DataTable = classManager.getClassList(Nothing, classID, dorm)
        grd.DataSource = tb
        grd.DataBind()

    End Sub

    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        FillData()
    End Sub

    Protected Sub drpDorm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        FillData()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FillData()
    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The grid needs the new page index before rebinding, or it would show the old page again.
        grd.PageIndex = e.NewPageIndex
        FillData()
    End Sub
End Class
