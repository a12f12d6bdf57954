' Edits how IDs are formed for the user's school: the format and length for each ID type, plus a
' school-wide flag for automatic ID generation. On first load chkAuto is set from the school
' record; choosing an ID type fills the format and length boxes from that type's stored settings.
' Save parses the length, writes the IDFormat record, and then writes the checkbox state back to
' the school record.
Imports System.Web.UI.WebControls.ListItem
Imports VelveRia.Classes
Imports VelveRia.Classes.Utilities.StringFunctions
Imports System.Data.SqlClient
Imports VelveRia.Classes.Data

Partial Class myAdministrator_Setups_IDForm
    Inherits VelveRia.Classes.Utilities.BasePage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then getAutoGen()
    End Sub

    Protected Sub dopIDType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim IDType As String = Me.dopIDType.SelectedValue

        If (IDType.Length > 0) Then
            ' An empty selection loads nothing, so the boxes keep their earlier values.
            getIDInfo(IDType)
        End If
    End Sub

    Private Sub getIDInfo(ByVal IDType As String)
        Try

            Dim u As New Utilities.GetUser
            Dim schoolID As String = u.SchoolID
            Dim ID As School.IDFormat = School.IDFormat.Get(IDType, schoolID)
            Me.txtIDForm.Text = ID.IDFormatProperty
            Me.txtIDLength.Text = ID.IDLength.ToString()
        Catch

        End Try
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim IDType As String = Me.dopIDType.SelectedValue
        ' The format is stored in upper case, so "ab-" is saved as "AB-".
        Dim IDFormat As String = Me.txtIDForm.Text.ToUpper()
        Dim IDLength As Integer = 0

        ' The length is parsed before the ID type is checked, so an invalid length is reported
        ' even when no type is selected.
        Try
            ' On non-numeric text the alert is shown and nothing is saved.
            IDLength = Integer.Parse(Me.txtIDLength.Text)
        Catch
            Utilities.Alert.Show("ID Length must be a whole Number!")
            Return
        End Try

        If (IDType.Length > 0) Then

            Dim i As New School.IDFormat
            Dim u As New Utilities.GetUser
            i.SchoolID = u.SchoolID
            i.IDType = IDType
            i.IDFormatProperty = IDFormat
            i.IDLength = IDLength
            Try
                ' Update is tried first, and Insert runs only if Update throws.
                i.Update()
            Catch
                i.Insert()
            End Try

            ' The auto-generate flag is written on every successful format save, and its failures
            ' are ignored, so the success alert still shows.
            saveAutoGen()
            Utilities.Alert.Show("Saved Successfully")
            clear()
        Else
            Utilities.Alert.Show("Please Select an ID Type")
        End If
    End Sub

    ''' <summary>
    ''' chkAuto is not reset, so it goes on showing the flag as just saved.
    ''' </summary>
    Private Sub clear()
        Me.dopIDType.SelectedValue = ""
        Me.txtIDForm.Text = ""
        Me.txtIDLength.Text = ""
    End Sub

    Private Sub saveAutoGen()
        Try
            Dim u As New Utilities.GetUser
            Dim sch As School.School = School.School.Get(u.SchoolID)
            Dim autoGen As Boolean = Me.chkAuto.Checked

            sch.GenerateID = autoGen

            sch.Update()
        Catch

        End Try
    End Sub

    Private Sub getAutoGen()
        Try

            Dim u As New Utilities.GetUser
            Dim sch As School.School = School.School.Get(u.SchoolID)

            ' If the school or its flag cannot be read, the exception is dropped and the checkbox
            ' keeps its state from the markup.
            Me.chkAuto.Checked = sch.GenerateID.Value

        Catch
        End Try
    End Sub


End Class
