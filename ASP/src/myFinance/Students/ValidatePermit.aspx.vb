' Checks a permit number against the permits of the user's school for the current term, then shows
' the holder's name, the expiry and the permit type. find() resets the display and rejects any
' number that is not exactly 15 characters. It then searches PermitDetails by number, school and
' term, using only the first match. btnFind_Click is the only caller, since Page_Load does
' nothing.
Imports VelveRia.Classes

Partial Public Class myFinance_Students_ValidatePermit
    Inherits Utilities.BasePage
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then

        End If
    End Sub
    ''' <summary>
    ''' txtPermitType is not cleared here, but every path that shows pnlDisplay overwrites it.
    ''' </summary>
    Private Sub clear()
        txtName.Text = ""
        pnlError.Visible = False
        txtPermitExpiry.Text = ""
        pnlDisplay.Visible = False
    End Sub
    Private Function validateNo() As Boolean
        ' Only the length is checked, so any 15 characters pass, whether letters or digits.
        If txtPermitNo.Text.Length = 15 Then
            Return True
        End If
        Return False
    End Function
    Private Sub find()
        clear()

        If Not validateNo() Then
            pnlError.Visible = True
            lblError.Text = "Permit Nunber is not in correct format!"
            Exit Sub
        End If
        Dim schoolID As String = (New Utilities.GetUser).SchoolID
        Dim sch As New Utilities.school(schoolID)
        Dim termID As String = sch.getCurrentTerm
        Dim tmp As New Data.School.PermitDetails
        tmp.PermitNo = txtPermitNo.Text
        tmp.SchoolID = schoolID
        tmp.TermID = termID
        Dim result As Data.School.PermitDetails() = Data.School.PermitDetails.Search(tmp)
        If result.Length > 0 Then
            pnlDisplay.Visible = True

            ' If the student cannot be loaded, the panel stays visible and expiry and type are
            ' still filled, with the name left empty.
            Try
                Dim tmpStd As Data.School.Students = Data.School.Students.Get(result(0).StudentID, schoolID)
                txtName.Text = tmpStd.Surname & ", " & tmpStd.FirstName & " " & tmpStd.OtherName
            Catch ex As Exception
                pnlError.Visible = True
                lblError.Text = "Student record could not be loaded for this permit!"
            End Try

            txtPermitExpiry.Text = result(0).Expiry.ToString
            txtPermitType.Text = result(0).Type.ToString
        Else
            pnlError.Visible = True
            lblError.Text = "Invalid Permit  No!"
        End If
    End Sub
    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        find()
    End Sub
End Class
