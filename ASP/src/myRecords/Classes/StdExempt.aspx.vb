' Lets a user pick a class, subject, academic year and term, lists that class's students for the
' term in a grid with an exemption checkbox each, and on save writes or removes one exemption
' record per listed student. The dropdowns cascade: the year choice drives the term list, and the
' class choice drives the subject list. Submit copies the chosen class, subject and term into
' hidden fields. Grid paging (through FillData), exempt and unExempt all read those hidden fields
' rather than the live dropdowns, so changing a dropdown after submitting has no effect until
' Submit is pressed again.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Data
Imports VelveRia.Classes.Utilities

Public Class myRecords_Classes_StdExempt
    Inherits VelveRia.Classes.Utilities.BasePage

    ''' <summary>
    ''' Class, subject and term captured at submit. They persist across postbacks and key both the
    ''' student search and each exemption written or deleted.
    ''' </summary>
    Protected hdnClassID As Global.System.Web.UI.WebControls.HiddenField
    Protected hdnSubjectID As Global.System.Web.UI.WebControls.HiddenField
    Protected hdnTermID As Global.System.Web.UI.WebControls.HiddenField
    Protected lblError As Global.System.Web.UI.WebControls.Label
    Protected pnlError As Global.System.Web.UI.WebControls.Panel
    Protected Label2 As Global.System.Web.UI.WebControls.Label
    Protected dopClass As Global.System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected Label1 As Global.System.Web.UI.WebControls.Label
    Protected dopSubject As Global.System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator4 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected drpCurrentAcademicYear As Global.System.Web.UI.WebControls.DropDownList
    Protected drpCurrentTerm As Global.System.Web.UI.WebControls.DropDownList
    Protected btnSubmit As Global.System.Web.UI.WebControls.Button
    Protected pnlClassDetails As Global.System.Web.UI.WebControls.Panel
    Protected grdClasslist As Global.System.Web.UI.WebControls.GridView
    Protected btnSave As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' Set by exempt when an insert fails and the record is still absent. A new page instance
    ''' serves each request, so it starts False on every save.
    ''' </summary>
    Private saveFailed As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not IsPostBack Then
            loadCombo()
        End If

    End Sub

    Private Sub loadCombo()
        Dim Classsql As String = " Select ClassID,ClassName from velveria.Classes where SchoolID = '" & (New GetUser).SchoolID & "'"
        ' Years come back with the current one first, so it is the default selection that fillTerm
        ' then reads.
        Dim yearSql As String = " Select YearID,AcademicYear from velveria.SchoolYear where SchoolID = '" & (New GetUser).SchoolID & "' order by IsCurrent desc"

        Dim utils As New Utils
        utils.PopulateCombos(dopClass, Classsql)
        utils.PopulateCombos(drpCurrentAcademicYear, yearSql)

        ' Must follow the year fill, because the term query uses the year dropdown's selected
        ' value.
        fillTerm()
    End Sub

    Private Sub fillTerm()
        Dim util As New Utils
        Dim Termsql As String = " Select TermID,TermName from velveria.Term where  YearID= '" & drpCurrentAcademicYear.SelectedValue.Replace("'", "''") & "' and SchoolID = '" & (New GetUser).SchoolID & "' order by IsCurrent desc"
        util.PopulateCombos(drpCurrentTerm, Termsql)
    End Sub

    Private Sub fillSubjects()
        Dim sql As String = "select s.SubjectID,s.SubjectName from velveria.Subjects s inner join velveria.ClassSubject c on c.SubjectID=s.SubjectID where c.ClassID='" & dopClass.SelectedValue.Replace("'", "''") & "' and c.SchoolID = '" & (New GetUser).SchoolID & "'"
        Dim utils As New Utils
        ' Cleared first so subjects of the previously chosen class do not remain in the list.
        dopSubject.Items.Clear()
        utils.PopulateCombos(dopSubject, sql)
    End Sub

    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillSubjects()
    End Sub

    Protected Sub drpCurrentAcademicYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillTerm()
    End Sub

    Private Sub fillClass()
        Dim sql As String = " Select distinct c.ClassID,c.ClassName from velveria.TeacherSubjects c where SchoolID = '" & (New GetUser).SchoolID & "' And c.YearID='" & drpCurrentAcademicYear.SelectedValue.Replace("'", "''") & "'"
        Dim utils As New Utils

        dopClass.Items.Clear()
        ' The "-" entry with an empty value sits at the top as the no-choice item, ahead of the
        ' classes the query adds for the selected year.
        Dim itemHeader As New ListItem("-", "")
        dopClass.Items.Add(itemHeader)

        utils.PopulateCombos(dopClass, sql)
    End Sub

    Private Sub FillData()
        Dim schoolID As String = (New GetUser).SchoolID

        Dim studcls As New StudentClasses

        With studcls
            .SchoolID = schoolID
            ' Filters by the hidden-field class and term, so paging keeps listing the submitted
            ' selection.
            .ClassID = hdnClassID.Value
            .TermID = hdnTermID.Value
        End With

        Dim studentsclass() As StudentClasses = StudentClasses.Search(studcls)

        grdClasslist.DataSource = studentsclass
        grdClasslist.DataBind()

        ' Save is offered only when the search found students; an empty result hides it.
        If studentsclass.Length > 0 Then
            btnSave.Visible = True
        Else
            btnSave.Visible = False
        End If
    End Sub

    Protected Sub grd_NextPage(ByVal sender As Object, _
        ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)

        ' The grid is bound from a new search each time, so the page index must be set before
        ' FillData rebinds.
        grdClasslist.PageIndex = e.NewPageIndex

        FillData()
    End Sub

    Protected Sub btnSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        hdnClassID.Value = dopClass.SelectedValue
        hdnSubjectID.Value = dopSubject.SelectedValue
        hdnTermID.Value = drpCurrentTerm.SelectedValue

        FillData()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'savefunctionality
        For i As Integer = 0 To grdClasslist.Rows.Count - 1
            ' Only the rows of the grid page currently shown are visited. Each checkbox state is
            ' written either way, so unchecking a student removes an existing exemption. The row's
            ' first data key value is used as the student ID.
            Dim chkExempt As CheckBox = CType(grdClasslist.Rows(i).FindControl("chkExempt"), CheckBox)
            Dim studentID As String = grdClasslist.DataKeys(i).Values(0).ToString()

            If chkExempt.Checked = True Then
                exempt(studentID)
            Else
                unExempt(studentID)
            End If
        Next

        If Not saveFailed Then
            Alert.Show("Saved Successfully!")
        Else
            Alert.Show("Some exemptions could not be saved.")
        End If
    End Sub

    Public Sub exempt(ByVal studentID As String)
        Dim schoolID As String = (New GetUser).SchoolID

        Dim exemption As New Exemptions

        With exemption
            .SchoolID = schoolID
            .StudentID = studentID
            .SubjectID = hdnSubjectID.Value
            .TermID = hdnTermID.Value
            .ClassID = hdnClassID.Value
        End With

        Try
            exemption.Insert()
        Catch
            ' A student who is already exempted (the box comes checked) fails the insert as a
            ' duplicate; only a row that is still not stored counts as a failure.
            If Not FieldNames.exempted(studentID, hdnSubjectID.Value, hdnClassID.Value, hdnTermID.Value) Then saveFailed = True
        End Try
    End Sub

    Public Sub unExempt(ByVal studentID As String)
        Dim schoolID As String = (New GetUser).SchoolID
        Try
            ' Any exception from the lookup or the delete is swallowed and leaves saveFailed
            ' untouched, so removals never change the message shown after saving.
            Dim exempt As Exemptions = Exemptions.Get(schoolID, studentID, hdnTermID.Value, hdnClassID.Value, hdnSubjectID.Value)
            exempt.Delete()
        Catch
        End Try
    End Sub
End Class
