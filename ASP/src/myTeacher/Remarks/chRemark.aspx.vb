' Lets a teacher assign one behavioural remark option to a student for a term. On first load the
' student, term, remark and class values are copied from the query string into hidden fields. The
' drop-down is then filled with that remark's options and the labels are filled. On save, stored
' remarks for the student, term and school in the same remark group as the chosen option are
' deleted, then a new record with the chosen option is inserted.
Imports VelveRia.Classes.Utilities

Public Class myTeacher_Remarks_chRemark
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' These hidden fields carry the query-string values across the save postback, where
    ''' btnSave_Click and ClearRmks read them.
    ''' </summary>
    Protected WithEvents hdnStudentID As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents hdnRemarkID As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents hdnTermID As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents hdnClass As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents lblTitle As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblOtherInfo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents dopRemark As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents btnSave As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' Typed access to the request's profile object.
    ''' </summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    ''' <summary>
    ''' Setup runs only on the first request, so the user's drop-down choice is not reset by the
    ''' save postback.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            ' If any of the four query-string values is missing, the user is sent back to
            ' Default.aspx before any database lookup.
            If Not identifyChange() Then
                Response.Redirect("Default.aspx")
                Return
            End If
            fillCombo()
            getDetails()
        End If
    End Sub

    Private Function identifyChange() As Boolean

        Try
            ' A missing key returns Nothing, and calling ToString on it throws, so the Catch
            ' returns False.
            Dim TermID As String = Request.QueryString("TeID").ToString
            Dim RemarkID As String = Request.QueryString("Re").ToString
            Dim StudentID As String = Request.QueryString("SID").ToString
            Dim Classs As String = Request.QueryString("Cl").ToString

            hdnStudentID.Value = StudentID
            hdnTermID.Value = TermID
            hdnRemarkID.Value = RemarkID
            hdnClass.Value = Classs

            Return True
        Catch
            Return False
        End Try

    End Function

    Private Sub fillCombo()
        ' Single quotes in the remark ID are doubled before it is placed in the SQL literal.
        ' Options are sorted by Default_flg descending so flagged defaults come first.
        Dim SQL2 As String = "Select DetailID, Remark from velveRia.RemarksDetails Where RemarkID = '" & hdnRemarkID.Value.Replace("'", "''") & "' Order By Default_flg Desc"
        Dim util As Utils = New Utils
        util.PopulateCombos(dopRemark, SQL2)
    End Sub

    Private Sub getDetails()

        lblTitle.Text = "Student ID: " & Server.HtmlEncode(hdnStudentID.Value) & "<br /> Student Name: " & FieldNames.StudentName(hdnStudentID.Value)
        lblOtherInfo.Text = FieldNames.RemarkName(hdnRemarkID.Value)

    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim cls As VelveRia.Classes.Data.School.StudentBehavioralRemarks = New VelveRia.Classes.Data.School.StudentBehavioralRemarks
        Dim sch As VelveRia.Classes.Utilities.GetUser = New VelveRia.Classes.Utilities.GetUser

        cls.StudentID = hdnStudentID.Value
        cls.TermID = hdnTermID.Value
        cls.SchoolID = sch.SchoolID
        cls.RemarkDetailID = dopRemark.SelectedValue
        Try
            ' The selected value is a detail ID. ClearRmks maps it to its group with
            ' RemarkUtil.getRemarkID before comparing it with stored records.
            ClearRmks(dopRemark.SelectedValue)
            cls.Insert()
            VelveRia.Classes.Utilities.Alert.Show("Saved Successfully")
            ' The one-second refresh gives the alert time to show before returning to
            ' Default.aspx.
            Response.AddHeader("REFRESH", "1, url=Default.aspx")
        Catch ex As Exception
            VelveRia.Classes.Utilities.Alert.Show(ex.Message)
        End Try
    End Sub

    Private Sub ClearRmks(ByVal remarkID As String)
        Dim cls As VelveRia.Classes.Data.School.StudentBehavioralRemarks = New VelveRia.Classes.Data.School.StudentBehavioralRemarks
        Dim sch As VelveRia.Classes.Utilities.GetUser = New VelveRia.Classes.Utilities.GetUser
        cls.StudentID = hdnStudentID.Value
        cls.TermID = hdnTermID.Value
        cls.SchoolID = sch.SchoolID

        ' The search uses the student, term and school set above. Each result is deleted when
        ' RemarkUtil.getRemarkID gives the same value for its detail as for the selection.
        Dim remk As VelveRia.Classes.Data.School.StudentBehavioralRemarks() = VelveRia.Classes.Data.School.StudentBehavioralRemarks.Search(cls)
        For x As Integer = 0 To remk.Length - 1
            If RemarkUtil.getRemarkID(remk(x).RemarkDetailID) = RemarkUtil.getRemarkID(remarkID) Then
                remk(x).Delete()
            End If
        Next
    End Sub

End Class
