' Lets an administrator view and set the single licence record, ID 1. On the first load, the
' record's encrypted type, time unit and expiry text are decrypted into the form. Save recomputes
' the expiry from the entered number and unit, encrypts the fields and updates the record, and
' inserts it instead if the update throws. Choosing a licence type posts back and presets the unit
' and number. The second class builds this form inside the admin master page's content areas and
' wires the list and button to these handlers.
Imports VelveRia.Classes
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Class iAdmin_Licence_Default
    Inherits Utilities.BasePage
    Implements IRequiresSessionState


    ''' <summary>
    ''' Only the first request fills the form; on postbacks the posted values are kept, so edits and
    ''' the presets from the type list are not overwritten.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            getLicenceDetail()
        End If
    End Sub

    'Get time based on dropdownlist
    Private ReadOnly Property getTime() As Double
        Get
            'Check days and years only else return 0
            If radTimety.SelectedValue = "days" Then
                ' For days, an empty or non-numeric box falls back to 30; for example "45" gives
                ' 45 and "abc" gives 30.
                Try
                    Dim no = Convert.ToDouble(txtDays.Text)
                    Return no
                Catch ex As Exception
                    Return 30
                End Try
            ElseIf radTimety.SelectedValue = "years" Then
                ' For years the fallback is 2, so "abc" with Years selected gives 2.
                Try
                    Dim no = Convert.ToDouble(txtDays.Text)
                    Return no
                Catch ex As Exception
                    Return 2
                End Try
            Else
                Return 0
            End If
        End Get
    End Property

    'Load Licence Detail
    Private Sub getLicenceDetail()
        ' The same SysUsers helper encrypts these fields in saveLicence.
        Dim sec As New Security.SysUsers
        Try
            ' Only record 1 is read. Any exception from here on, such as a missing record or a
            ' decrypted value that matches no list item, skips the remaining assignments and
            ' leaves those controls at their defaults.
            Dim lc = Data.School.Lic.Get(1)

            txtRegName.Text = lc.RegName
            dopLicType.SelectedValue = sec.decryptText(lc.LicType)
            radTimety.SelectedValue = sec.decryptText(lc.TimeType)
            txtDays.Text = lc.Time.ToString
            ' TImpData holds the expiry as the date text that was saved, in the culture format in
            ' use at save time.
            lblExpire.Text = "Expires On: " & sec.decryptText(lc.TImpData)
        Catch

        End Try
    End Sub

    'Save Licence Detail
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        'validate nad save if ok
        If isValid() Then
            saveLicence()
            'show alert
            Utilities.Alert.Show("Licence Info Saved Successfully")
        End If
    End Sub

    'Validation
    Private Function isValid() As Boolean
        'Registration must be set
        If dopLicType.SelectedValue = "" Then
            ' Returning False shows no message, so with no licence type chosen, Save does nothing
            ' visible.
            Return False
        End If

        Return True
    End Function

    'Save Licence 
    Private Sub saveLicence()
        Dim sec As New Security.SysUsers

        'get time
        Dim vDate As Double = getTime
        ' The Double from getTime is turned back into an integer through its string form; for
        ' example 45.0 prints as "45" and parses to 45.
        Dim Time As Integer = Integer.Parse(vDate.ToString)
        'Check time type
        Dim tdate As DateTime
        ' Expiry is counted from the moment of saving: Days with 45 gives now plus 45 days, Years
        ' with 3 gives now plus 3 years, and Unlimited keeps the current time.
        If radTimety.SelectedValue = "days" Then
            Dim d As DateTime = DateTime.Now
            tdate = d.AddDays(Time)
        ElseIf radTimety.SelectedValue = "years" Then
            Dim d As DateTime = DateTime.Now
            tdate = d.AddYears(Time)
        Else
            tdate = DateTime.Now
        End If


        Dim lc As New Data.School.Lic
        lc.Id = 1
        lc.LicType = sec.encryptText(dopLicType.SelectedValue)
        ' The expiry is stored as its culture-formatted string, encrypted; getLicenceDetail later
        ' shows this text after "Expires On:".
        lc.TImpData = sec.encryptText(tdate.ToString)
        lc.TimeType = sec.encryptText(radTimety.SelectedValue)
        ' Time is the only numeric field stored unencrypted; getTime reads the same posted text
        ' again, so it yields the same value used for the expiry.
        lc.Time = Integer.Parse(getTime.ToString)
        ' FSetData records, encrypted, the moment the licence was saved.
        lc.FSetData = sec.encryptText(DateTime.Now.ToString)
        ' The registered name comes from getInst, so any text typed in txtRegName is not saved.
        lc.RegName = getInst()

        ' Update is tried first; any exception it raises leads to Insert with the same field
        ' values.
        Try
            'update
            lc.Update()
        Catch
            'insert
            lc.Insert()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the name of school SCH01, or "Unregistered" if the lookup throws for any reason.
    ''' </summary>
    Private Function getInst() As String
        Try
            Dim sch = Data.School.School.Get("SCH01")

            Return sch.Name
        Catch
            Return "Unregistered"
        End Try
    End Function


    ''' <summary>
    ''' Runs on the type list's automatic postback and presets the form. Trial gives 30 days,
    ''' contract gives 3 years, and outright gives Unlimited with 0 and the box disabled. The blank
    ''' choice only shows an alert and leaves the other controls unchanged.
    ''' </summary>
    Protected Sub dopLicType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Select Case dopLicType.SelectedValue
            Case "trial"
                radTimety.SelectedValue = "days"
                txtDays.Text = "30"
                txtDays.Enabled = True
                txtDays.Focus()
                Exit Select
            Case "contract"
                radTimety.SelectedValue = "years"
                txtDays.Text = "3"
                txtDays.Enabled = True
                txtDays.Focus()
                Exit Select
            Case "outright"
                radTimety.SelectedValue = "unlimited"
                txtDays.Text = "0"
                txtDays.Enabled = False
                Exit Select
            Case ""
                Utilities.Alert.Show("Select Licence Type")
                Exit Select
        End Select
    End Sub
End Class

Namespace ASP
    ''' <summary>
    ''' Builds the licence form into the admin master page and connects its type list and Save
    ''' button to the handlers above; its dependency list, built once, covers the page, the master
    ''' page and both code files.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class iadmin_licence_default_aspx
        Inherits iAdmin_Licence_Default
        Implements System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/iAdmin/Licence/Default.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/iAdmin/Licence/Default.aspx"
                dependencies(1) = "~/iAdmin/Admin.master"
                dependencies(2) = "~/iAdmin/Admin.master.cs"
                dependencies(3) = "~/iAdmin/Licence/Default.aspx.cs"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Sets the request script timeout, in seconds, on every construction.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRegName() As TextBox
            Dim ctrl As New TextBox()
            txtRegName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtRegName"
            ctrl.Width = New Unit(337.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            ' The blank first item is the value isValid rejects and the one that makes the type
            ' handler show its alert.
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Dim item As New ListItem()
            item.Text = "Trial Version"
            item.Value = "trial"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            item.Text = "Subscription"
            item.Value = "contract"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As ListItem
            Dim item As New ListItem()
            item.Text = "Full Version"
            item.Value = "outright"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim noneItem As ListItem = __BuildControl__control3()
            __ctrl.Add(noneItem)
            Dim trialItem As ListItem = __BuildControl__control4()
            __ctrl.Add(trialItem)
            Dim contractItem As ListItem = __BuildControl__control5()
            __ctrl.Add(contractItem)
            Dim outrightItem As ListItem = __BuildControl__control6()
            __ctrl.Add(outrightItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldopLicType() As DropDownList
            Dim ctrl As New DropDownList()
            dopLicType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopLicType"
            ' AutoPostBack submits the form on every change of licence type, so the server-side
            ' handler can preset the time fields.
            ctrl.AutoPostBack = True
            __BuildControl__control2(ctrl.Items)
            AddHandler ctrl.SelectedIndexChanged, AddressOf dopLicType_SelectedIndexChanged
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDays() As TextBox
            Dim ctrl As New TextBox()
            txtDays = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtDays"
            ctrl.Width = New Unit(53.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As ListItem
            Dim item As New ListItem()
            item.Text = "Days"
            item.Value = "days"
            ' Days is selected by default, so a new form treats the number as days until another
            ' unit is chosen.
            item.Selected = True
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As ListItem
            Dim item As New ListItem()
            item.Text = "Years"
            item.Value = "years"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As ListItem
            Dim item As New ListItem()
            item.Text = "Unlimited"
            item.Value = "unlimited"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As ListItemCollection)
            Dim daysItem As ListItem = __BuildControl__control8()
            __ctrl.Add(daysItem)
            Dim yearsItem As ListItem = __BuildControl__control9()
            __ctrl.Add(yearsItem)
            Dim unlimitedItem As ListItem = __BuildControl__control10()
            __ctrl.Add(unlimitedItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlradTimety() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            radTimety = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radTimety"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            __BuildControl__control7(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblExpire() As Label
            Dim ctrl As New Label()
            lblExpire = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblExpire"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim ctrl As New Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ctrl.CssClass = "button"
            ' Click is wired to the Save handler here; the Cancel input in the markup below is not
            ' a server control and only navigates to the parent Default.aspx.
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Opening markup before the name box is read from the string resource; the arguments
            ' are its offset and length.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(123353, 281, True))
            Dim regNameBox As TextBox = __BuildControltxtRegName()
            parser.AddParsedSubObject(regNameBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Licence Type:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim licTypeList As DropDownList = __BuildControldopLicType()
            parser.AddParsedSubObject(licTypeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Time:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim daysBox As TextBox = __BuildControltxtDays()
            parser.AddParsedSubObject(daysBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Type:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim timeTypeList As RadioButtonList = __BuildControlradTimety()
            parser.AddParsedSubObject(timeTypeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim expireLabel As Label = __BuildControllblExpire()
            parser.AddParsedSubObject(expireLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" align=""center"">" & vbCrLf & "                    "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input id=""btCancel"" type=""button"" value=""Cancel"" onclick=""self.location='../Default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As iadmin_licence_default_aspx)
            ' The two content templates are registered under headContent and mainContent and are
            ' placed into the master page's placeholders that have those IDs.
            __ctrl.MasterPageFile = "~/iAdmin/Admin.master"
            ' Keeps the scroll position across the type list's automatic postbacks.
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            Me.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -821889475
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
