' Builds the student ID settings form that fills the mainContent placeholder of iAdmin.master. The
' form has three Yes/No radio lists that post back on change, two custom text boxes each with Add
' and Remove buttons, a read-only formula box with a Delete button, an ID length box, an
' autogenerate check box, Save, and a plain Cancel button. The constructor fills the shared
' resource and dependency fields once per application domain, and it sets the path and script
' timeout on every instance. FrameworkInitialize then sets the string resource pointer and calls
' __BuildControlTree, which registers one template for each content placeholder. When the master
' runs those templates, __BuildControlContent2 calls each control factory, and each factory stores
' its control in the inherited field of the same name so the inherited handlers can use it.
Namespace ASP
    ''' <summary>
    ''' Page class for IDFormStd.aspx. It inherits the code-behind class and builds the student ID
    ''' form inside iAdmin.master, with mainContent holding the controls.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myadministrator_setups_idformstd_aspx
        Inherits myAdministrator_Setups_IDFormStd
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance of this page in the application domain. The first constructor
        ''' fills them, and later instances reuse the same resource and dependency set.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' FrameworkInitialize hands this to SetStringResourcePointer, and the two resource-based
        ''' literals in mainContent read their table markup from it by offset and length.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped form of the four paths built in the constructor. FrameworkInitialize
        ''' adds this one object to every instance, so all requests share a single dependency set.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' The constructor runs once per page instance, which means once per request handled by
        ''' this class.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' The path is instance state, so it is set on every construction before the one-time
            ' shared block.
            MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/IDFormStd.aspx"
            ' Only the first instance in the application domain enters this block. Every later
            ' constructor skips straight to the ScriptTimeout line.
            If Not __initialized Then
                ' Whatever this field holds after the block is what FrameworkInitialize passes to
                ' SetStringResourcePointer on every request.
                __stringResource = Nothing
                ' Upper bound 3 gives four slots, one for each path below.
                Dim dependencies As String() = New String(3) {}
                ' A change to any of these files marks the page out of date, so it is rebuilt on
                ' the next request.
                dependencies(0) = "~/myAdministrator/Setups/IDFormStd.aspx"
                ' The master page and the two .cs paths are listed too, so editing the layout or
                ' either of those files also forces a rebuild, not only editing the .aspx.
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Setups/IDFormStd.aspx.cs"
                ' The path array is wrapped once here, and the result is stored for reuse instead
                ' of being rebuilt on each request.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' The flag is set only after both shared fields are assigned. A later constructor
                ' that sees True therefore finds them filled.
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30,000,000 is roughly 347 days. It is set on every
            ' construction, not just the first, and takes effect only when debug compilation is
            ' off.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Called when iAdmin.master instantiates the headContent template that __BuildControlTree
        ''' registered, with __ctrl being the content container.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            ' The cast gives access to AddParsedSubObject, which appends a child to the container
            ' in call order.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' headContent receives only a line break, so the page adds nothing to the master's
            ' head.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Each control factory follows the same steps: create the control, store it in the
        ''' inherited field, set TemplateControl, skin and ID, set its properties and wire any
        ''' handler, then return it to __BuildControlContent2, which adds it to the tree.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnCus1() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
            ' Assigning the field lets the code-behind reach this control by name once the
            ' mainContent template has run.
            hdnCus1 = ctrl
            ' Setting TemplateControl to this page makes the control resolve relative paths and
            ' templates against this page.
            ctrl.TemplateControl = Me
            ' The ID becomes part of the control's UniqueID under the content placeholder. That
            ' UniqueID is the form field name the hidden value posts back under, so renaming it
            ' changes the posted key.
            ctrl.ID = "hdnCus1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnCus2() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
            ' Same pattern as hdnCus1. The inherited field hdnCus2 points at this instance once
            ' mainContent has been built.
            hdnCus2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnCus2"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnformula() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
            ' The hidden formula field is exposed to the code-behind through hdnformula, in the
            ' same way as the two custom hidden fields.
            hdnformula = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnformula"
            Return ctrl
        End Function

        ''' <summary>
        ''' These two item factories supply the Yes/No choices for radClass. The radProg and radDorm
        ''' lists use their own identical pairs further down.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
            Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
            item.Text = "Yes"
            ' SelectedValue returns the lower-case strings "true" and "false". Code that reads or
            ' sets the selection must use these exact values.
            item.Value = "true"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
            Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
            ' The No item pairs with Value "false", so a selection of No reads back as
            ' SelectedValue "false" and SelectedIndex 1.
            item.Text = "No"
            item.Value = "false"
            Return item
        End Function

        ''' <summary>
        ''' Fills the Items collection that __BuildControlradClass passes in. It runs before any
        ''' view state is loaded, so the items exist when the posted selection is matched.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            ' Yes is added before No, so index 0 is Yes and index 1 is No.
            Dim yesItem As System.Web.UI.WebControls.ListItem = __BuildControl__control3()
            __ctrl.Add(yesItem)
            Dim noItem As System.Web.UI.WebControls.ListItem = __BuildControl__control4()
            __ctrl.Add(noItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradClass() As System.Web.UI.WebControls.RadioButtonList
            Dim ctrl As System.Web.UI.WebControls.RadioButtonList = New System.Web.UI.WebControls.RadioButtonList()
            ' After this assignment, radClass_SelectedIndexChanged and other inherited code can
            ' read radClass.SelectedValue.
            radClass = ctrl
            ctrl.TemplateControl = Me
            ' The theme skin is applied before the properties below are set, so values assigned
            ' here win over the skin.
            ctrl.ApplyStyleSheetSkin(Me)
            ' With AutoPostBack on, this ID is the control named in the postback the browser sends
            ' when the selection changes.
            ctrl.ID = "radClass"
            ctrl.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            ' Every selection change posts the form back at once and raises SelectedIndexChanged.
            ' The handler is attached two lines down.
            ctrl.AutoPostBack = True
            ' The items are added while the list is built, so a posted value of "true" or "false"
            ' can be matched to an existing item.
            __BuildControl__control2(ctrl.Items)
            ' The inherited handler runs during postback event processing, and only when the
            ' posted selection differs from the one restored for this list.
            AddHandler ctrl.SelectedIndexChanged, AddressOf radClass_SelectedIndexChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.WebControls.ListItem
            ' These items give radProg the same layout as radClass: Yes at index 0 with value
            ' "true", No at index 1 with value "false".
            Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
            item.Text = "Yes"
            item.Value = "true"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.WebControls.ListItem
            Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
            item.Text = "No"
            item.Value = "false"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim yesItem As System.Web.UI.WebControls.ListItem = __BuildControl__control6()
            __ctrl.Add(yesItem)
            Dim noItem As System.Web.UI.WebControls.ListItem = __BuildControl__control7()
            __ctrl.Add(noItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradProg() As System.Web.UI.WebControls.RadioButtonList
            Dim ctrl As System.Web.UI.WebControls.RadioButtonList = New System.Web.UI.WebControls.RadioButtonList()
            ' The field radProg gives radProg_SelectedIndexChanged access to this list after the
            ' template has run.
            radProg = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radProg"
            ctrl.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            ctrl.AutoPostBack = True
            __BuildControl__control5(ctrl.Items)
            ' A change to the program choice posts back at once and runs
            ' radProg_SelectedIndexChanged. The other inputs keep their values across that round
            ' trip.
            AddHandler ctrl.SelectedIndexChanged, AddressOf radProg_SelectedIndexChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As System.Web.UI.WebControls.ListItem
            ' The radDorm items use the same Yes/"true" and No/"false" pairs, so code can treat
            ' all three radio lists alike.
            Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
            item.Text = "Yes"
            item.Value = "true"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As System.Web.UI.WebControls.ListItem
            Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
            item.Text = "No"
            item.Value = "false"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim yesItem As System.Web.UI.WebControls.ListItem = __BuildControl__control9()
            __ctrl.Add(yesItem)
            Dim noItem As System.Web.UI.WebControls.ListItem = __BuildControl__control10()
            __ctrl.Add(noItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradDorm() As System.Web.UI.WebControls.RadioButtonList
            Dim ctrl As System.Web.UI.WebControls.RadioButtonList = New System.Web.UI.WebControls.RadioButtonList()
            ' The radDorm field is set here. It stays unassigned until the mainContent template
            ' has run.
            radDorm = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radDorm"
            ctrl.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            ctrl.AutoPostBack = True
            __BuildControl__control8(ctrl.Items)
            ' radDorm_SelectedIndexChanged fires on each changed selection, exactly as the
            ' handlers for the other two radio lists do.
            AddHandler ctrl.SelectedIndexChanged, AddressOf radDorm_SelectedIndexChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtCustom1() As System.Web.UI.WebControls.TextBox
            Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            ' The custom text box has no AutoPostBack. Its text reaches the server only when one
            ' of the buttons submits the form.
            txtCustom1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtCustom1"
            ' A fixed 46-pixel width. It sets only the rendered box size and places no limit on
            ' how many characters can be entered.
            ctrl.Width = New System.Web.UI.WebControls.Unit(46.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSCustom1() As System.Web.UI.WebControls.Button
            Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            ' Clicking Add submits the whole form, so txtCustom1 already holds the posted text
            ' when btnSCustom1_Click runs.
            btnSCustom1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSCustom1"
            ctrl.Text = "Add"
            ctrl.CssClass = "button"
            ' Click is raised after the posted data of all controls has been loaded, so the
            ' handler sees current values from every input.
            AddHandler ctrl.Click, AddressOf btnSCustom1_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnRCustom1() As System.Web.UI.WebControls.Button
            Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            ' Remove for the first custom slot. It posts the form like the Add button but runs a
            ' separate handler.
            btnRCustom1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnRCustom1"
            ctrl.Text = "Remove"
            ctrl.CssClass = "button"
            ' btnRCustom1_Click is an inherited member. Its name must stay in step with the
            ' code-behind, because this line binds to it.
            AddHandler ctrl.Click, AddressOf btnRCustom1_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtCustom2() As System.Web.UI.WebControls.TextBox
            Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            ' The second custom text box is built the same way as the first, 46 pixels wide, with
            ' its own pair of Add and Remove buttons.
            txtCustom2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtCustom2"
            ctrl.Width = New System.Web.UI.WebControls.Unit(46.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSCustom2() As System.Web.UI.WebControls.Button
            Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            btnSCustom2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSCustom2"
            ctrl.Text = "Add"
            ctrl.CssClass = "button"
            ' btnSCustom2_Click runs on the postback from this Add button, after the posted text
            ' of txtCustom2 has been loaded.
            AddHandler ctrl.Click, AddressOf btnSCustom2_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnRCustom2() As System.Web.UI.WebControls.Button
            Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            btnRCustom2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnRCustom2"
            ctrl.Text = "Remove"
            ctrl.CssClass = "button"
            ' Remove for the second custom slot is wired to its own handler, btnRCustom2_Click.
            AddHandler ctrl.Click, AddressOf btnRCustom2_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtformula() As System.Web.UI.WebControls.TextBox
            Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            ' Stored in txtformula so the button handlers can change the displayed formula from
            ' the server.
            txtformula = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtformula"
            ' Because the box is ReadOnly, text the browser posts back is ignored. Text keeps
            ' whatever the server last set, carried in view state.
            ctrl.ReadOnly = True
            ' 176 pixels, wider than the 46-pixel custom boxes, to show the assembled formula.
            ctrl.Width = New System.Web.UI.WebControls.Unit(176.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ' "%" is the starting text every time the control is built. On a postback, a value the
            ' server set in an earlier request is restored from view state over it.
            ctrl.Text = "%"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnDelFormula() As System.Web.UI.WebControls.Button
            Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            ' Delete sits next to the read-only formula box and posts the form to
            ' btnDelFormula_Click.
            btnDelFormula = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnDelFormula"
            ctrl.Text = "Delete"
            ctrl.CssClass = "button"
            AddHandler ctrl.Click, AddressOf btnDelFormula_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtIDlength() As System.Web.UI.WebControls.TextBox
            Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            ' txtIDlength is a plain text box with no validator on this page, so any text can
            ' reach the code-behind.
            txtIDlength = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtIDlength"
            ' A 42-pixel display width, the narrowest box on the form.
            ctrl.Width = New System.Web.UI.WebControls.Unit(42.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkGen() As System.Web.UI.WebControls.CheckBox
            Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            ' The check box has no AutoPostBack. Its checked state is read only when a button
            ' submits the form, such as Save.
            chkGen = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkGen"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As System.Web.UI.WebControls.Button
            Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            ' Save is the only server-side button in the footer row. btnSave_Click runs after all
            ' posted values have been loaded.
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ctrl.CssClass = "button"
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            ' Objects render in the order they are added, and the literals between controls supply
            ' the surrounding table markup. Reordering these calls reorders the page.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Each literal holds the whitespace or table markup that sits between two controls in
            ' the rendered form.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim hdnCus1Ctrl As System.Web.UI.WebControls.HiddenField = __BuildControlhdnCus1()
            ' The three hidden fields are added first, ahead of the table, so they render before
            ' any visible row.
            parser.AddParsedSubObject(hdnCus1Ctrl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim hdnCus2Ctrl As System.Web.UI.WebControls.HiddenField = __BuildControlhdnCus2()
            parser.AddParsedSubObject(hdnCus2Ctrl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim hdnformulaCtrl As System.Web.UI.WebControls.HiddenField = __BuildControlhdnformula()
            parser.AddParsedSubObject(hdnformulaCtrl)
            ' Static table markup taken from the page string resource at offset 119119, 431
            ' characters long. The third argument marks that text as ASCII-only.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(119119, 431, True))
            Dim radClassCtrl As System.Web.UI.WebControls.RadioButtonList = __BuildControlradClass()
            parser.AddParsedSubObject(radClassCtrl)
            ' Closes the radClass row and opens the program acronym row. The tags here must
            ' balance with the resource markup before it.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td style=""width: 171px"">Add Program Acronym?:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim radProgCtrl As System.Web.UI.WebControls.RadioButtonList = __BuildControlradProg()
            parser.AddParsedSubObject(radProgCtrl)
            ' Closes the program row and opens the dormitory acronym row.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td style=""width: 171px"">Add Dormitory Acronym?:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim radDormCtrl As System.Web.UI.WebControls.RadioButtonList = __BuildControlradDorm()
            parser.AddParsedSubObject(radDormCtrl)
            ' Closes the dormitory row and opens the row for the first custom value.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            " & vbCrLf & "            <tr>" & vbCrLf & "                <td>Add Custom I:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim txtCustom1Ctrl As System.Web.UI.WebControls.TextBox = __BuildControltxtCustom1()
            parser.AddParsedSubObject(txtCustom1Ctrl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim btnSCustom1Ctrl As System.Web.UI.WebControls.Button = __BuildControlbtnSCustom1()
            parser.AddParsedSubObject(btnSCustom1Ctrl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim btnRCustom1Ctrl As System.Web.UI.WebControls.Button = __BuildControlbtnRCustom1()
            parser.AddParsedSubObject(btnRCustom1Ctrl)
            ' Closes the first custom row and opens the second, so each custom row holds its own
            ' text box and its own Add and Remove buttons.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Add Custom II:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim txtCustom2Ctrl As System.Web.UI.WebControls.TextBox = __BuildControltxtCustom2()
            parser.AddParsedSubObject(txtCustom2Ctrl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim btnSCustom2Ctrl As System.Web.UI.WebControls.Button = __BuildControlbtnSCustom2()
            parser.AddParsedSubObject(btnSCustom2Ctrl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim btnRCustom2Ctrl As System.Web.UI.WebControls.Button = __BuildControlbtnRCustom2()
            parser.AddParsedSubObject(btnRCustom2Ctrl)
            ' The second resource block starts at 119550, which is 119119 + 431, right where the
            ' first block ends. The two pieces of markup sit back to back in the resource, and
            ' this one is 367 characters long.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(119550, 367, True))
            Dim txtformulaCtrl As System.Web.UI.WebControls.TextBox = __BuildControltxtformula()
            parser.AddParsedSubObject(txtformulaCtrl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim btnDelFormulaCtrl As System.Web.UI.WebControls.Button = __BuildControlbtnDelFormula()
            parser.AddParsedSubObject(btnDelFormulaCtrl)
            ' Closes the formula row and opens the ID length row.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>ID Length: </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim txtIDlengthCtrl As System.Web.UI.WebControls.TextBox = __BuildControltxtIDlength()
            parser.AddParsedSubObject(txtIDlengthCtrl)
            ' Opens the autogenerate row that holds chkGen.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Autogenerate Student IDs?</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim chkGenCtrl As System.Web.UI.WebControls.CheckBox = __BuildControlchkGen()
            parser.AddParsedSubObject(chkGenCtrl)
            ' Ends the body rows and opens the footer cell that holds Save and Cancel.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim btnSaveCtrl As System.Web.UI.WebControls.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(btnSaveCtrl)
            ' Cancel is plain HTML rather than a server control. It navigates to default.aspx in
            ' the browser without posting back, so no server handler runs and nothing is saved.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <input id=""btCancel"" type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button""/>" & vbCrLf & "               </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_setups_idformstd_aspx)
            ' Keeps the scroll position across the postbacks that the auto-posting radio lists
            ' cause.
            __ctrl.MaintainScrollPositionOnPostBack = True
            ' Master page and title are set here, during construction, so a Page_PreInit handler
            ' can still replace them.
            __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            ' This is the starting title. Code-behind can still change it at any later stage
            ' before rendering.
            __ctrl.Title = "Untitled Page"
            ' Culture is set before the content templates are registered, so text built when they
            ' run uses this request's culture.
            Me.InitializeCulture()
            ' These names must match ContentPlaceHolder IDs in iAdmin.master. A name with no match
            ' makes the page fail to load.
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            ' These literals are added directly to the page. With a master page set, content
            ' outside Content blocks may only be whitespace, which is what they hold.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Order matters: base setup first, then the resource pointer, the control tree, the
            ' file dependencies and finally input validation.
            MyBase.FrameworkInitialize()
            ' The string resource pointer must be set before the control tree is built. The
            ' resource-based literals in mainContent read their markup from it by offset and
            ' length.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            ' Builds the page tree and registers the two content templates described in
            ' __BuildControlTree.
            __BuildControlTree(Me)
            ' Attaches the shared dependency set that the first constructor created.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for this request. Later reads of Form, QueryString or
            ' Cookies throw HttpRequestValidationException when a value looks like markup, such as
            ' text starting with "<s". Posted values are read after this point, so every postback
            ' is covered.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Fixed number identifying this page type in view state. View state posted with a
            ' different value fails validation.
            Return 920635382
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
