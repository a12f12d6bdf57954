' Builds the control tree for the password change page at ~/myUsers/ChPassword.aspx, which runs
' inside the mUser.master master page and takes its event handlers from the base class
' myUsers_ChPassword. FrameworkInitialize calls __BuildControlTree, which registers two content
' templates by name. The mainContent template creates the ChangePassword control. That control's
' own template, built by __BuildControl__control2, lays out three password boxes, their
' validators, a failure literal and the Change and Cancel buttons in a nested HTML table. The
' changeUserPass field is assigned as the control is created so the base class handlers can search
' its template container, and the order in which controls are added is the order they render.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myusers_chpassword_aspx
        Inherits Global.myUsers_ChPassword

        ''' <summary>
        ''' Shared by all instances in the application domain; it is set once the dependency list
        ''' has been wrapped, so later constructions skip that work.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped form of the four dependency paths: the page markup, the master page
        ''' and their two code files. FrameworkInitialize attaches it to each page instance.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Relative URLs used by the page, such as the ~/ master page path, are resolved
            ' against this path, so it must match the page's real location.
            MyBase.AppRelativeVirtualPath = "~/myUsers/ChPassword.aspx"
            If Not __initialized Then
                ' VB array bounds are inclusive, so dependencies(3) holds four entries, at indices
                ' 0 through 3.
                Dim dependencies(3) As String
                dependencies(0) = "~/myUsers/ChPassword.aspx"
                dependencies(1) = "~/myUsers/mUser.master"
                dependencies(2) = "~/myUsers/mUser.master.vb"
                dependencies(3) = "~/myUsers/ChPassword.aspx.vb"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' This runs on every construction, outside the one-time block; ScriptTimeout is
            ' measured in seconds, so this allows 30000000 seconds per request.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Fills the headContent placeholder with a single line break, so the master page's head
        ''' region gets no extra markup from this page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' With AssociatedControlID set, this renders as an HTML label whose for attribute points
        ''' at the CurrentPassword text box. That box must sit in the same naming container, which
        ''' is the ChangePassword template.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Label
            Dim lbl As New Label()
            lbl.TemplateControl = Me
            ' The theme's stylesheet skin is applied before the ID and other properties are set,
            ' so any value assigned afterwards overrides the skin's value; the other builders
            ' follow the same order.
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "CurrentPasswordLabel"
            lbl.AssociatedControlID = "CurrentPassword"
            Dim parser As IParserAccessor = lbl
            parser.AddParsedSubObject(New LiteralControl("Password:"))
            Return lbl
        End Function

        ''' <summary>
        ''' ChangePasswordPushButton_Click finds this box by the exact ID CurrentPassword and casts
        ''' it to TextBox, so renaming it breaks that lookup.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As TextBox
            Dim txt As New TextBox()
            txt.TemplateControl = Me
            txt.ApplyStyleSheetSkin(Me)
            txt.ID = "CurrentPassword"
            ' Password mode renders an input of type password and does not write the typed text
            ' back after a postback, so the user must retype it whenever the page comes back.
            txt.TextMode = TextBoxMode.Password
            Return txt
        End Function

        ''' <summary>
        ''' Blocks the Change postback, on both client and server, when CurrentPassword is empty.
        ''' The asterisk child literal is what appears beside the box, while ErrorMessage is the
        ''' text a validation summary would show.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "CurrentPasswordRequired"
            validator.ControlToValidate = "CurrentPassword"
            validator.ErrorMessage = "Password is required."
            validator.ToolTip = "Password is required."
            ' Because it shares the changeUserPass group with the Change button, this validator is
            ' triggered by that button and not by Cancel, which skips validation altogether.
            validator.ValidationGroup = "changeUserPass"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As Label
            Dim lbl As New Label()
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "NewPasswordLabel"
            lbl.AssociatedControlID = "NewPassword"
            ' The 110-pixel width matches the width:110px style on this label's table cell in
            ' __BuildControl__control2, which fixes the width of the first column.
            lbl.Width = New Unit(110.0, UnitType.Pixel)
            Dim parser As IParserAccessor = lbl
            parser.AddParsedSubObject(New LiteralControl("New Password:"))
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As TextBox
            Dim txt As New TextBox()
            txt.TemplateControl = Me
            txt.ApplyStyleSheetSkin(Me)
            ' The click handler also finds NewPassword by ID, and NewPasswordCompare uses it as
            ' its ControlToCompare, so the ID must stay in step with both.
            txt.ID = "NewPassword"
            txt.TextMode = TextBoxMode.Password
            Return txt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "NewPasswordRequired"
            validator.ControlToValidate = "NewPassword"
            validator.ErrorMessage = "New Password is required."
            validator.ToolTip = "New Password is required."
            validator.ValidationGroup = "changeUserPass"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As Label
            Dim lbl As New Label()
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "ConfirmNewPasswordLabel"
            lbl.AssociatedControlID = "ConfirmNewPassword"
            Dim parser As IParserAccessor = lbl
            parser.AddParsedSubObject(New LiteralControl("Confirm:"))
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As TextBox
            Dim txt As New TextBox()
            txt.TemplateControl = Me
            txt.ApplyStyleSheetSkin(Me)
            ' The click handler never reads ConfirmNewPassword; it exists only as the input
            ' checked by the required and compare validators.
            txt.ID = "ConfirmNewPassword"
            txt.TextMode = TextBoxMode.Password
            Return txt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "ConfirmNewPasswordRequired"
            validator.ControlToValidate = "ConfirmNewPassword"
            validator.ErrorMessage = "Confirm New Password is required."
            validator.ToolTip = "Confirm New Password is required."
            validator.ValidationGroup = "changeUserPass"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        ''' <summary>
        ''' Checks that ConfirmNewPassword equals NewPassword as a string. For example, a New
        ''' Password of abc123 with a Confirm of abc124 fails and shows the message. An empty
        ''' ConfirmNewPassword is not compared and is left to ConfirmNewPasswordRequired.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As CompareValidator
            Dim validator As New CompareValidator()
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "NewPasswordCompare"
            validator.ControlToCompare = "NewPassword"
            validator.ControlToValidate = "ConfirmNewPassword"
            ' Dynamic display takes up no space in its row until the check actually fails.
            validator.Display = ValidatorDisplay.Dynamic
            validator.ErrorMessage = "The Confirm New Password must match the New Password entry."
            validator.ValidationGroup = "changeUserPass"
            Return validator
        End Function

        ''' <summary>
        ''' FailureText is the ID the ChangePassword control looks for in a custom template to show
        ''' its failure message. With view state off, text set on one request is not carried into
        ''' the next.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As Literal
            Dim lit As New Literal()
            lit.TemplateControl = Me
            lit.ID = "FailureText"
            lit.EnableViewState = False
            Return lit
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As Button
            Dim btn As New Button()
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "ChangePasswordPushButton"
            ' ChangePassword is a command name the ChangePassword control recognises when the
            ' click bubbles up to it, so the control reacts to this button in addition to the
            ' Click handler wired below.
            btn.CommandName = "ChangePassword"
            btn.Text = "Change"
            btn.ValidationGroup = "changeUserPass"
            AddHandler btn.Click, AddressOf ChangePasswordPushButton_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As Button
            Dim btn As New Button()
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "CancelPushButton"
            ' With no validation, Cancel works even while the password fields are empty or do not
            ' match.
            btn.CausesValidation = False
            ' The Cancel command also bubbles to the ChangePassword control, which does its own
            ' cancel handling alongside CancelPushButton_Click.
            btn.CommandName = "Cancel"
            btn.Text = "Cancel"
            AddHandler btn.Click, AddressOf CancelPushButton_Click
            Return btn
        End Function

        ''' <summary>
        ''' Builds the ChangePassword template: three rows of label, text box and required
        ''' validator, then a compare row, a red failure-text row and a button row. It runs when the
        ''' control instantiates its template. Each control comes from its own builder and is
        ''' inserted between literal HTML fragments, so moving a call here moves that control in the
        ''' rendered markup.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <table border=""0"" class=""newadmin"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>" & vbCrLf & "                        <table>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim currentPasswordLabel As Label = __BuildControl__control3()
            parser.AddParsedSubObject(currentPasswordLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim currentPassword As TextBox = __BuildControl__control4()
            parser.AddParsedSubObject(currentPassword)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim currentPasswordRequired As RequiredFieldValidator = __BuildControl__control5()
            parser.AddParsedSubObject(currentPasswordRequired)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td style=""width:110px"">" & vbCrLf & "                                    "))
            Dim newPasswordLabel As Label = __BuildControl__control6()
            parser.AddParsedSubObject(newPasswordLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim newPassword As TextBox = __BuildControl__control7()
            parser.AddParsedSubObject(newPassword)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim newPasswordRequired As RequiredFieldValidator = __BuildControl__control8()
            parser.AddParsedSubObject(newPasswordRequired)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim confirmNewPasswordLabel As Label = __BuildControl__control9()
            parser.AddParsedSubObject(confirmNewPasswordLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim confirmNewPassword As TextBox = __BuildControl__control10()
            parser.AddParsedSubObject(confirmNewPassword)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim confirmNewPasswordRequired As RequiredFieldValidator = __BuildControl__control11()
            parser.AddParsedSubObject(confirmNewPasswordRequired)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td align=""center"" colspan=""3"">" & vbCrLf & "                                    "))
            Dim newPasswordCompare As CompareValidator = __BuildControl__control12()
            parser.AddParsedSubObject(newPasswordCompare)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td align=""center"" colspan=""3"" style=""color: red"">" & vbCrLf & "                                    "))
            Dim failureText As Literal = __BuildControl__control13()
            parser.AddParsedSubObject(failureText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td colspan=""2"" align=""right"">" & vbCrLf & "                                    "))
            Dim changePasswordPushButton As Button = __BuildControl__control14()
            parser.AddParsedSubObject(changePasswordPushButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim cancelPushButton As Button = __BuildControl__control15()
            parser.AddParsedSubObject(cancelPushButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td></td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        "))
        End Sub

        ''' <summary>
        ''' Creates the ChangePassword control and assigns it to the changeUserPass field at once,
        ''' so the base class handlers can reach its ChangePasswordTemplateContainer. It also gives
        ''' the control a template whose builder runs only when the control creates its child
        ''' controls.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchangeUserPass() As ChangePassword
            Dim changePasswordControl As New ChangePassword()
            changeUserPass = changePasswordControl
            changePasswordControl.TemplateControl = Me
            changePasswordControl.ApplyStyleSheetSkin(Me)
            ' This template replaces the control's default layout. The control and the click
            ' handler both depend on the IDs and command names inside it.
            changePasswordControl.ChangePasswordTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control2))
            changePasswordControl.ID = "changeUserPass"
            ' The ChangePassword control raises ChangedPassword after it reports a successful
            ' change; the handler is declared in the base class.
            AddHandler changePasswordControl.ChangedPassword, AddressOf changeUserPass_ChangedPassword
            Return changePasswordControl
        End Function

        ''' <summary>
        ''' Fills the mainContent placeholder with the ChangePassword control, surrounded by line
        ''' breaks.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim changePasswordControl As ChangePassword = __BuildControlchangeUserPass()
            parser.AddParsedSubObject(changePasswordControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets the master page and title, then registers the content templates. The names
        ''' headContent and mainContent must match ContentPlaceHolder IDs in mUser.master, or
        ''' applying the master page fails.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myusers_chpassword_aspx)
            __ctrl.MasterPageFile = "~/myUsers/mUser.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Runs the base initialisation, builds the tree and attaches the file dependencies, then
        ''' turns on request validation. After that, reads of form, query string and cookie values
        ''' are checked for markup-like input.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1204507758
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
