' Builds a school's student ID format as a sequence of tokens and stores it per school. Two copies
' of the formula are kept in step: txtformula shows the tokens run together, while hdnformula
' holds each token followed by "-" and is the copy that gets saved. The three radio lists add or
' remove fixed tokens, the two custom buttons wrap free text in their own delimiters, and
' removeItem strips a token from both copies. On first load the stored format fills both copies,
' and Save updates the school's record or inserts one when none can be fetched.
Imports System.Web.Profile
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data

Partial Class myAdministrator_Setups_IDFormStd
    Inherits BasePage

    ''' <summary>
    ''' Only the first request loads the stored format; on postbacks the formula fields keep the
    ''' values earlier events built.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsPostBack = False Then
            Call loadFormat()
        End If
    End Sub

    ''' <summary>
    ''' Removes every occurrence of the token from the displayed formula, and the token plus its "-"
    ''' from the saved one. For example, hdnformula "Classes%-Program%-" minus "Classes%" gives
    ''' "Program%-". Replace throws on an empty token, which ends in the alert.
    ''' </summary>
    Private Sub removeItem(ByVal item As String)
        Try
            Dim itemH As String = item & "-"

            Dim formStr As String = txtformula.Text

            formStr = formStr.Replace(item, "")
            txtformula.Text = formStr

            Dim hidF As String = hdnformula.Value
            hidF = hidF.Replace(itemH, "")
            hdnformula.Value = hidF

        Catch
            Alert.Show("Item could not be removed! Delete and re-enter")
        End Try

    End Sub
    ''' <summary>
    ''' Choosing "true" appends the token to both copies; any other value removes it. Selecting true
    ''' twice adds it twice, while one removal clears both.
    ''' </summary>
    Protected Sub radClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim itemText As String = "Classes%"
        If radClass.SelectedValue = "true" Then
            txtformula.Text += itemText
            hdnformula.Value += itemText & "-"
        Else
            Call removeItem(itemText)
        End If

    End Sub

    Protected Sub radProg_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim itemText As String = "Program%"

        If radProg.SelectedValue = "true" Then
            txtformula.Text += itemText
            hdnformula.Value += itemText & "-"
        Else
            Call removeItem(itemText)
        End If
    End Sub

    Protected Sub radDorm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim itemText As String = "Dormitory%"

        If radDorm.SelectedValue = "true" Then
            txtformula.Text += itemText
            hdnformula.Value += itemText & "-"
        Else
            Call removeItem(itemText)
        End If
    End Sub

    ''' <summary>
    ''' Wraps the custom text as "_text|" and remembers that exact token in hdnCus1 so btnRCustom1
    ''' can remove it later. A second click overwrites the remembered token, while both tokens stay
    ''' in the formula.
    ''' </summary>
    Protected Sub btnSCustom1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim itemText As String = "_" & txtCustom1.Text & "|"
        hdnCus1.Value = itemText
        txtformula.Text += hdnCus1.Value

        hdnformula.Value += hdnCus1.Value & "-"
    End Sub

    ''' <summary>
    ''' Same as the first custom slot, but with "*" and "]" delimiters, tracked in hdnCus2.
    ''' </summary>
    Protected Sub btnSCustom2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim itemText As String = "*" & txtCustom2.Text & "]"
        hdnCus2.Value = itemText
        txtformula.Text += hdnCus2.Value

        hdnformula.Value += hdnCus2.Value & "-"
    End Sub

    ''' <summary>
    ''' The length check only guards against an empty box. The removal uses the token remembered in
    ''' hdnCus1, not the current text, so editing the box first still removes what was added.
    ''' </summary>
    Protected Sub btnRCustom1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If txtCustom1.Text.Length > 0 Then
            Call removeItem(hdnCus1.Value)
            txtCustom1.Text = ""
        Else
            Alert.Show("Enter Value before it can be removed!")
        End If
    End Sub

    Protected Sub btnRCustom2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If txtCustom2.Text.Length > 0 Then
            Call removeItem(hdnCus2.Value)
            txtCustom2.Text = ""
        Else
            Alert.Show("Enter Value before it can be removed!")
        End If
    End Sub

    ''' <summary>
    ''' A failing Get is treated as no stored format and falls to the outer Catch, which inserts a
    ''' new record. A failing Update shows an alert and returns without inserting. The hyphenated
    ''' hdnformula is what gets saved, and an unreadable length is saved as 0.
    ''' </summary>
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim nt As New GetUser
        Dim schoolID As String = nt.SchoolID

        Try
            Dim obj As VelveRia.Classes.Data.School.StdIDFormat = VelveRia.Classes.Data.School.StdIDFormat.Get(schoolID)
            obj.GenID = chkGen.Checked
            obj.IDLength = Me.getIDLength
            obj.IDFormat = hdnformula.Value
            Try
                obj.Update()
            Catch
                Alert.Show("Info could not be saved!")
                Return
            End Try

            Alert.Show("Info Saved Successfully")

        Catch
            Dim obj As New VelveRia.Classes.Data.School.StdIDFormat
            obj.SchoolID = schoolID
            obj.GenID = chkGen.Checked
            obj.IDLength = Me.getIDLength
            obj.IDFormat = hdnformula.Value
            obj.Insert()

            Alert.Show("Info Saved Successfully")
        End Try

    End Sub

    ''' <summary>
    ''' The display copy drops every "-" so it matches how the tokens looked when built. Any
    ''' failure, such as no stored record, leaves the controls at their defaults.
    ''' </summary>
    Private Sub loadFormat()
        Dim ng As New GetUser
        Dim schoolID As String = ng.SchoolID
        Try
            Dim obj As VelveRia.Classes.Data.School.StdIDFormat = VelveRia.Classes.Data.School.StdIDFormat.Get(schoolID)
            txtIDlength.Text = obj.IDLength.ToString
            chkGen.Checked = obj.GenID
            hdnformula.Value = obj.IDFormat

            Dim formStr As String = obj.IDFormat
            formStr = formStr.Replace("-", "")
            txtformula.Text = formStr

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Returns 0 for empty or non-numeric input instead of failing the save.
    ''' </summary>
    Private Function getIDLength() As Integer
        Try
            Return Integer.Parse(txtIDlength.Text)
        Catch
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' The display copy becomes "%" while the saved copy is emptied.
    ''' </summary>
    Protected Sub btnDelFormula_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        txtformula.Text = "%"
        hdnformula.Value = ""
    End Sub

End Class
