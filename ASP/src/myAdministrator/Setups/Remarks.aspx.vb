' Lets an administrator list, add, edit and delete the remark records of the signed-in user's
' school, with a grid for the list and a form for one record. hdnID carries the RemarkID of the
' record in the form across postbacks: an empty value means Save inserts a new record, a filled
' one means it updates that record. On first load the grid is filled and an ID in the query string
' loads that record into the form. After a save or delete the grid is rebound, and the form is
' cleared when its record is gone or saved.
Imports VelveRia.Classes.CommonTasks
Imports VelveRia.Classes.Common
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Setup
Imports VelveRia.Classes.Data.School

Public Class myAdministrator_Setups_Remarks
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected ScriptManager1 As System.Web.UI.ScriptManager
    Protected hdnID As System.Web.UI.WebControls.HiddenField
    Protected lbTable As System.Web.UI.WebControls.Label
    Protected lblinform As System.Web.UI.WebControls.Label
    Protected Label1 As System.Web.UI.WebControls.Label
    Protected txtRemark As System.Web.UI.WebControls.TextBox
    Protected RequiredFieldValidator1 As System.Web.UI.WebControls.RequiredFieldValidator
    Protected lblRemark As System.Web.UI.WebControls.Label
    Protected txtDescr As System.Web.UI.WebControls.TextBox
    Protected lblDef As System.Web.UI.WebControls.Label
    Protected radShow As System.Web.UI.WebControls.RadioButtonList
    Protected Label2 As System.Web.UI.WebControls.Label
    Protected radTeachModify As System.Web.UI.WebControls.RadioButtonList
    Protected btnSave As System.Web.UI.WebControls.Button
    Protected grd As System.Web.UI.WebControls.GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        'Put user code to initialize the page here
        If Not IsPostBack Then
            ' The grid is bound before the query string is read, so the list still shows if
            ' loading the requested record fails.
            fillData()
            Dim ID As String
            ' An exception while reading or loading the record is caught and ignored, leaving the
            ' form empty for a new entry.
            Try
                ID = Request.QueryString("ID")
                If ID IsNot Nothing AndAlso ID.Length > 0 Then
                    getDetail(ID)
                End If
            Catch
            End Try
            txtRemark.Focus()
        End If
    End Sub

    Private Sub getDetail(ByVal ID As String)
        Dim cLogin As New VelveRia.Classes.Utilities.GetUser
        Dim schoolID As String = cLogin.SchoolID
        ' The lookup uses both the ID and the current user's school, so a record is only fetched
        ' within that school.
        Dim mdata As Remarks = Remarks.Get(ID, schoolID)

        txtRemark.Text = mdata.RemarkName
        txtDescr.Text = mdata.Descr
        ' Boolean.ToString gives "True" or "False"; it is lowered to match the lowercase "false"
        ' value that clear() also selects.
        radShow.SelectedValue = mdata.Reportshow.ToString.ToLower
        radTeachModify.SelectedValue = mdata.CanEdit.ToString.ToLower
        ' Filling hdnID turns the next Save into an update of this record instead of an insert.
        hdnID.Value = mdata.RemarkID
    End Sub

    Protected Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mdata As New Remarks
        Dim cLogin As New VelveRia.Classes.Utilities.GetUser
        mdata.SchoolID = cLogin.SchoolID
        Dim sFunc As New VelveRia.Classes.Utilities.StringFunctions

        ' A non-empty hdnID means an existing record is being edited; otherwise a new RemarkID is
        ' generated.
        If hdnID.Value.Length > 0 Then
            mdata.RemarkID = hdnID.Value
        Else
            Dim genID As New GenerateID("RK", "", "Remarks", "RemarkID", 3, 4)
            mdata.RemarkID = genID.getID(2, "velveria")
        End If

        mdata.RemarkName = txtRemark.Text
        mdata.Descr = txtDescr.Text
        ' Both parses accept "true" or "false" in any case and throw on an empty or other value.
        mdata.Reportshow = Boolean.Parse(radShow.SelectedValue)
        mdata.CanEdit = Convert.ToBoolean(radTeachModify.SelectedValue)
        If hdnID.Value.Length <= 0 Then
            mdata.Insert()
        Else
            mdata.Update()
        End If

        ' The form is cleared after saving, so a second Save without loading a row inserts a new
        ' record.
        Alert.Show("Saved Successfully")
        clear()
        fillData()
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim cLogin As New VelveRia.Classes.Utilities.GetUser
        Dim schoolID As String = cLogin.SchoolID

        ' The record ID is read from the first data key, so the grid's first key name must be the
        ' RemarkID.
        Dim recordID As String = grd.DataKeys(e.RowIndex).Values.Item(0).ToString()
        Dim mdata As Remarks = Remarks.Get(recordID, schoolID)
        mdata.Delete()
        ' If the deleted record is the one in the form, the form is cleared so a later Save does
        ' not target the removed record.
        If hdnID.Value = recordID Then
            clear()
        End If
        fillData()
    End Sub

    Private Sub fillData()
        Dim cLogin As New VelveRia.Classes.Utilities.GetUser()
        Dim schoolID As String = cLogin.SchoolID

        Dim srh As New Remarks
        srh.SchoolID = schoolID
        ' The search template has only SchoolID set, so the grid lists that school's remarks.
        Dim d() As Remarks = Remarks.Search(srh)

        grd.DataSource = d
        grd.DataBind()
    End Sub

    Private Sub clear()
        hdnID.Value = ""
        txtRemark.Text = ""
        txtDescr.Text = ""
        ' radTeachModify is not reset here and keeps its last selection.
        radShow.SelectedValue = "false"
    End Sub

    Protected Sub dopClassGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The grid is rebound through fillData, which reads no input from this control.
        fillData()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            'Set mouse events
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub
End Class
