' Lets an administrator link subjects to a class and copy one class's subject links onto other
' classes. The class chosen in dopClass drives the page: FillData lists that class's subjects in
' grdExamTypes and loads the class checklist, btnSave_Click inserts or updates a single link,
' grd_Delete removes one, and btnClassApply_Click copies the links to each checked class.
' hdnExamTypeID carries the editing state across postbacks. It holds the ClassSubjID being edited;
' when it is empty, Save creates a new record with a freshly generated ID.
Imports VelveRia.Classes
Imports VelveRia.Classes.Library
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Utilities.Services
Imports VelveRia.Classes.Data.School
Imports System.Data.SqlClient
Imports System.Web.UI.WebControls

Public Class myAdministrator_Setups_ClassSubjectMatch
    Inherits Utilities.BasePage

    Protected hdnExamTypeID As HiddenField
    Protected lbTable As Label
    Protected lblinform As Label
    Protected lbClass As Label
    Protected dopClass As DropDownList
    Protected RequiredFieldValidator3 As RequiredFieldValidator
    Protected Label1 As Label
    Protected dopSubject As DropDownList
    Protected RequiredFieldValidator1 As RequiredFieldValidator
    Protected btnSave As Button
    Protected grdExamTypes As GridView
    Protected chkClasses As CheckBoxList
    Protected btnClassApply As Button
    Protected pnlcheckClasses As Panel

    ''' <summary>
    ''' On first load, fills both drop-downs before anything is selected in them. Then, if the query
    ''' string names a ClassSubjID and the user has a SchoolID, opens that record for editing; any
    ''' error in that step is swallowed and the page shows an empty form.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombo()
            Try
                Dim ClassSubjID = Request.QueryString("ClassSubjID")
                Dim schoolID = (New GetUser).SchoolID
                If Not ClassSubjID Is Nothing And Not schoolID Is Nothing Then
                    If ClassSubjID.Length > 0 And schoolID.Length > 0 Then
                        getMatchItem(ClassSubjID, schoolID)
                    End If
                End If
            Catch
            End Try
        End If
    End Sub
    Private Sub loadCombo()
        ' Both lists are limited to the current user's school, and classes are listed in sortIndex
        ' order.
        Dim mStr As String = "select ClassID,ClassName from velveria.Classes where SchoolID = '" & (New Utilities.GetUser).SchoolID & "' Order By sortIndex"
        Call (New Utilities.Utils).PopulateCombos(dopClass, mStr)
        mStr = "select SubjectID,SubjectName from velveria.Subjects where SchoolID = '" & (New Utilities.GetUser).SchoolID & "'"
        Call (New Utilities.Utils).PopulateCombos(dopSubject, mStr)

    End Sub
    ''' <summary>
    ''' Setting hdnExamTypeID puts the form into editing mode, which btnSave_Click reads to choose
    ''' Update over Insert.
    ''' </summary>
    Private Sub getMatchItem(ByVal ClassSubjID As String, ByVal schoolID As String)
        Dim itm As ClassSubject = ClassSubject.Get(ClassSubjID, schoolID)
        dopClass.SelectedValue = itm.ClassID
        dopSubject.SelectedValue = itm.SubjectID
        hdnExamTypeID.Value = ClassSubjID

    End Sub
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim itm As New ClassSubject
        Dim str As New StringFunctions
        Dim strClass As String = ""
        Dim schoolID As String = (New Utilities.GetUser).SchoolID
        ' A non-empty hidden value means an existing record is being edited, so its ID is kept;
        ' otherwise a new ID is generated for an insert.
        If hdnExamTypeID.Value.Length > 0 Then
            itm.ClassSubjID = hdnExamTypeID.Value
        Else
            Dim gID As New GenerateID("CS", "", "ClassSubject", "ClassSubjID", 3, 6)
            itm.ClassSubjID = gID.getID(4, "velveria")
        End If
        itm.SchoolID = schoolID
        itm.ClassID = dopClass.SelectedValue
        itm.SubjectID = dopSubject.SelectedValue
        If hdnExamTypeID.Value.Length <= 0 Then
            Try
                itm.Insert()
            Catch ex As Exception

                Alert.Show(ex.Message)
            End Try
        Else
            Try
                itm.Update()
            Catch ex As Exception
                Alert.Show(ex.Message)
            End Try
        End If
        ' The grid is refreshed and the form cleared even when Insert or Update failed, once the
        ' error message has been shown.
        FillData(dopClass.SelectedValue)
        clear()

    End Sub
    Private Sub fillProgramClass()
        Dim nClass As New Utilities.ClassesManager
        Dim objUtils As New Utilities.Utils
        Dim dt As DataTable = nClass.getProgramClasses(dopClass.SelectedValue)
        chkClasses.DataSource = dt
        chkClasses.DataBind()

    End Sub
    Private Sub FillData(ByVal ClassID As String)
        ' Single quotes in ClassID are doubled, so A'B becomes A''B; a Nothing ClassID becomes an
        ' empty string.
        Dim strSQL As String = "select c.ClassSubjID,s.SubjectName from velveria.ClassSubject c inner join velveria.Subjects s on s.SubjectID=c.SubjectID where c.ClassID='" & If(ClassID, "").Replace("'", "''") & "' and c.SchoolID='" & (New Utilities.GetUser).SchoolID & "'"
        Dim mUtil As New DataUtil
        grdExamTypes.DataSource = mUtil.fetchData(strSQL, True)
        grdExamTypes.DataBind()
        ' The checklist panel is shown only after a class has been listed, since a copy needs a
        ' source class.
        pnlcheckClasses.Visible = True
        fillProgramClass()
    End Sub
    Private Sub clear()
        dopSubject.SelectedIndex = 0
        ' Emptying the hidden field returns the form to insert mode for the next Save.
        hdnExamTypeID.Value = ""

    End Sub
    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs)
        Dim schoolID As String = (New Utilities.GetUser).SchoolID
        'ID of record to be deleted
        Dim id = grdExamTypes.DataKeys(e.RowIndex).Values(0).ToString()
        Dim itm As ClassSubject = ClassSubject.Get(id, schoolID)
        Try
            itm.Delete()
            ' If the deleted record was being edited, clearing the form stops a later Save from
            ' updating a record that no longer exists.
            If hdnExamTypeID.Value = id Then
                clear()
            End If
            FillData(dopClass.SelectedValue)
        Catch ex As Exception
            Alert.Show(ex.Message)
        End Try
    End Sub
    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        FillData(dopClass.SelectedValue)
    End Sub
    Protected Sub btnClassApply_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim nClass As New Utilities.ClassesManager
        Dim i As Integer = 0
        Dim j As Integer = 0
        For i = 0 To chkClasses.Items.Count - 1
            If chkClasses.Items(i).Selected = True Then
                Dim selectedClassID As String = chkClasses.Items(i).Value
                ' Each checked class receives the subjects of the class selected in dopClass. A class
                ' whose copy fails keeps its subjects, and the classes after it are not applied.
                Try
                    nClass.saveSameClassSubjects(dopClass.SelectedValue, selectedClassID)
                Catch
                    Alert.Show("Subjects could not be applied to " & chkClasses.Items(i).Text & "!")
                    Exit Sub
                End Try
                j = j + 1
            End If
        Next
        ' j counts the classes copied, so with nothing checked no message or refresh is sent. The
        ' REFRESH header reloads the page after one second with no query string.
        If j > 0 Then
            Alert.Show("Subjects Applied to Selected Class(es)")
            Response.AddHeader("REFRESH", "1, url='ClassSubjectMatch.aspx'")
            dopClass.SelectedIndex = 0
        End If
    End Sub
    Protected Sub chkClasses_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' The row's current background color is kept in an expando property so that the
            ' mouseout handler can restore it.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub
End Class
