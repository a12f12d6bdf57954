Imports System.Web.UI.WebControls
Imports System.Web.SessionState
Imports VelveRia.Classes.Utilities

Public Class myTeacher_Remarks_Default
    Inherits BasePage
    Implements IRequiresSessionState

    Protected hdnTermID As HiddenField
    Protected drpCurrentAcademicYear As DropDownList
    Protected drpCurrentTerm As DropDownList
    Protected Label2 As Label
    Protected dopClass As DropDownList
    Protected RequiredFieldValidator2 As RequiredFieldValidator
    Protected Label1 As Label
    Protected dopRemark As DropDownList
    Protected RequiredFieldValidator1 As RequiredFieldValidator
    Protected btnSubmit As Button
    Protected pnlClassDetails As Panel
    Protected grdClasslist As GridView

    ' Fill Data at the initial Load 
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
        ' The lists are filled only on the first request, so postbacks do not refill them and lose
        ' the teacher's selections.
        If Not IsPostBack Then
            loadCombo()
        End If
    End Sub

    ' Load The Comb
    Private Sub loadCombo()
        Dim SchoolID As String = New GetUser().SchoolID
        ' load Academic Year
        Dim AcademicYearQuery As String = " Select YearID,AcademicYear from velveria.SchoolYear where SchoolID = '" & SchoolID &
                         "' order by IsCurrent desc"
        ' Only remarks with canEdit = 'True' are offered.
        Dim RemarkQuery As String = " Select RemarkID,RemarkName from velveria.Remarks where SchoolID = '" & SchoolID & "' And canEdit = 'True'"
        Dim comboUtils As Utils = New Utils()
        comboUtils.PopulateCombos(drpCurrentAcademicYear, AcademicYearQuery)
        comboUtils.PopulateCombos(dopRemark, RemarkQuery)
        ' call method to populate the Term
        fillTerm()
        ' This must run after fillTerm and before fillClass. fillClass filters by hdnTermID, which
        ' holds the school's current term rather than whatever the term list happens to show
        ' first.
        hdnTermID.Value = New school(SchoolID).getCurrentTerm()
        ' call method to populate the class
        fillClass()
    End Sub


    ' fill the term
    Private Sub fillTerm()
        Dim comboUtils As Utils = New Utils()
        ' Single quotes in the selected year are doubled so the value stays inside the SQL string
        ' literal.
        Dim TermSQL As String = " Select TermID,TermName from velveria.Term where  YearID= '" & drpCurrentAcademicYear.SelectedValue.Replace("'", "''") & "' and SchoolID = '" & New GetUser().SchoolID &
                 "' order by IsCurrent desc"
        comboUtils.PopulateCombos(drpCurrentTerm, TermSQL)
    End Sub

    ' return The teacher Class
    Private Sub fillClass()
        Dim SchoolID As String = New GetUser().SchoolID
        Dim sql As String =
        " Select cl.ClassID,cl.ClassName from velveria.ClassesTeacherHistory ch  inner join velveria.classes cl on cl.ClassID=ch.ClassID where ch.SchoolID = '" &
        SchoolID & "' and ch.TeacherID='" & New GetUser().GetCurrent & "' AND ch.TermID='" & hdnTermID.Value.Replace("'", "''") & "'"
        ' remove items before add
        Call New Utils().removeElements(dopClass)
        ' populate the class
        Call New Utils().PopulateCombos(dopClass, sql)
    End Sub

    ' call your function on change of drpClass
    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        fillGrid()
    End Sub

    ' change on Academic year and load terms
    Protected Sub drpCurrentAcademicYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Only the term list is refilled here. hdnTermID and the class list keep the previous term
        ' until the term selection changes.
        fillTerm()
    End Sub

    ' change the term and reload your class drop downList
    Protected Sub drpTerm_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' fillClass reads the term only from hdnTermID, so the chosen term is copied there first.
        hdnTermID.Value = drpCurrentTerm.SelectedValue
        fillClass()
    End Sub

    ' grid view button Insert 
    Protected Sub btnSubmit_Click(ByVal sender As Object, ByVal e As EventArgs)
        fillGrid()
    End Sub

    ' add the rows of students to the grid view
    Private Sub fillGrid()
        Dim SchoolID As String = New GetUser().SchoolID ' school ID 
        Dim RemarkID As String = dopRemark.SelectedValue ' remark ID selected by the teacher
        Dim manager As ClassesManager = New ClassesManager()
        Dim ClassID As String = ""
        ClassID = dopClass.SelectedValue
        ' grd_classslist DataSource 
        grdClasslist.DataSource = manager.getClassList(Nothing, ClassID, Nothing)
        grdClasslist.DataBind()

    End Sub



    ' on next page button of the grid click
    Protected Sub grd_NextPage(ByVal sender As Object, ByVal e As GridViewPageEventArgs)
        ' The page index is set before rebinding because fillGrid queries the class list again on
        ' every call.
        grdClasslist.PageIndex = e.NewPageIndex
        fillGrid()
    End Sub
End Class
