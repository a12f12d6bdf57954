' Lets a user look up a staff member of their own school by ID and then mark that record deleted.
' btnLoad_Click loads the record, shows the name and phone, and keeps the ID in hdnStaffID.
' btnRemove_Click later reloads the record by that stored ID, not by the text box, sets Deleted
' and saves it. Both handlers take the school from the current user.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities

Public Class myRecords_Teacher_RemStaff
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            Me.txtTeacherID.Focus()
        End If
    End Sub

    Protected Sub btnLoad_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim SchoolID As String = New GetUser().SchoolID
        ' The length check counts spaces, so input of only blanks passes and is looked up as an
        ' empty ID after Trim.
        If (Me.txtTeacherID.Text.Length > 0) Then
            Try
                ' Any exception from Staff.Get or from reading its fields, including a miss, goes
                ' to the Catch. The Catch hides the info panel and clears the stored ID.
                Dim Staff As Staff = Staff.Get(Me.txtTeacherID.Text.Trim, SchoolID)
                With Staff
                    hdnStaffID.Value = Staff.TeacherID
                    ' Produces "Surname, Firstname OtherNames", with a trailing space when
                    ' OtherNames is empty.
                    Me.lblStaffName.Text = (((.Surname & ", ") _
                                & (.Firstname & " ")) & .OtherNames)
                    Me.lblPhone.Text = .Phone
                    Me.pnlStaffInfo.Visible = True
                    Me.pnlError.Visible = False
                End With
            Catch
                Me.lblError.Text = "Staff ID could not be found!"
                Me.pnlStaffInfo.Visible = False
                Me.pnlError.Visible = True
                hdnStaffID.Value = ""
            End Try
        Else
            Alert.Show("Please enter Staff ID")
        End If
    End Sub

    Protected Sub btnRemove_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim SchoolID As String = New GetUser().SchoolID
        Try
            Dim Staff As Staff = Staff.Get(hdnStaffID.Value, SchoolID)
            ' The record is flagged and updated rather than deleted. Any failure in Get or Update
            ' shows the failure alert.
            Staff.Deleted = True
            Staff.Update()
            Alert.Show("Removed Successfully")
        Catch
            Alert.Show("Staff could not be removed!")
        End Try

    End Sub

    Protected Overloads ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property

    Protected Overloads ReadOnly Property [Profile]() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected hdnStaffID As HiddenField
    Protected lblError As Label
    Protected pnlError As Panel
    Protected txtTeacherID As TextBox
    Protected btnLoad As Button
    Protected lblStaffName As Label
    Protected lblPhone As Label
    Protected btnRemove As Button
    Protected pnlStaffInfo As Panel
End Class
