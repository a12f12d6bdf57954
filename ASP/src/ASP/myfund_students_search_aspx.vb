' Builds the server control trees for two myFund student pages, a student search page and a
' balance page; each class derives from its own page base class and asks for session state. The
' first constructor call in each class records the page's markup, master and source files as
' dependencies, and every instance sets a script timeout. FrameworkInitialize then sets the master
' page, registers a builder for the master's mainContent placeholder and turns on request input
' validation. When the master instantiates that builder, each control builder creates a control,
' stores it in the matching page field, skins it and places it between literal HTML fragments in
' document order. The search page's grid renders Select links that pass a row's StudentID to a
' client script, aimed at the txtStudentID box that the balance page also builds.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfund_students_search_aspx
        Inherits myFund_Students_Search
        Implements System.Web.SessionState.IRequiresSessionState, IHttpHandler

        ''' <summary>
        ''' Shared, so the one-time setup in the constructor runs only for the first instance of
        ''' this class in the application domain, and later requests reuse the stored values.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Stays Nothing and is passed to SetStringResourcePointer in FrameworkInitialize.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped dependency list built once in the constructor and attached to every
        ''' instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance before any other setup, so the page reports the app-relative
            ' path of the markup it renders.
            MyBase.AppRelativeVirtualPath = "~/myFund/Students/Search.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' VB array bounds are upper bounds, so New String(3) gives four slots, indexes 0
                ' to 3, one for each file listed below.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/myFund/Students/Search.aspx"
                dependencies(1) = "~/myFund/iFund.master"
                dependencies(2) = "~/myFund/iFund.master.cs"
                dependencies(3) = "~/myFund/Students/Search.aspx.cs"
                ' Stores the list in the shared field. Setting __initialized only after this line
                ' means the list exists before any later instance skips the block.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs on every construction, outside the one-time block. ScriptTimeout is measured in
            ' seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtStudentID() As TextBox
            ' Each control builder follows the same order: create the control, store it in the
            ' page field so page code can reach it, set the template control, apply the
            ' style-sheet skin, then set the ID. Values set after ApplyStyleSheetSkin override the
            ' skin's values.
            Dim ctrl As New TextBox()
            txtStudentID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtStudentID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtLastName() As TextBox
            ' Same builder order as txtStudentID. The field assignment is what lets page code read
            ' the surname the user typed.
            Dim ctrl As New TextBox()
            txtLastName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtLastName"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtFirstName() As TextBox
            ' Same builder order as the other text boxes, for the first-name filter.
            Dim ctrl As New TextBox()
            txtFirstName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFirstName"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtOtherName() As TextBox
            ' Same builder order as the other text boxes, for the other-name filter.
            Dim ctrl As New TextBox()
            txtOtherName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtOtherName"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            ' No Value is set, so ListItem.Value falls back to the Text and this entry posts back
            ' as "Choose".
            item.Text = "Choose"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Dim item As New ListItem()
            ' Text and Value match, so reading SelectedValue or SelectedItem.Text gives the same
            ' "Female" string.
            item.Text = "Female"
            item.Value = "Female"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            item.Text = "Male"
            item.Value = "Male"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            ' The order of Add fixes the item indexes: Choose is 0, Female is 1, Male is 2. With
            ' nothing selected, the list shows index 0, the Choose prompt.
            Dim chooseItem As ListItem = __BuildControl__control3()
            __ctrl.Add(chooseItem)
            Dim femaleItem As ListItem = __BuildControl__control4()
            __ctrl.Add(femaleItem)
            Dim maleItem As ListItem = __BuildControl__control5()
            __ctrl.Add(maleItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldopSex() As DropDownList
            Dim ctrl As New DropDownList()
            dopSex = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopSex"
            ' Fills the Items collection only after the ID and skin are set, using the item
            ' builders above.
            __BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFind() As Button
            Dim ctrl As New Button()
            btnFind = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnFind"
            ctrl.Text = "Find"
            ' Wires the Click event, so pressing Find posts back and runs btnFind_Click. No
            ' ValidationGroup is set on this button.
            AddHandler ctrl.Click, AddressOf btnFind_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As DataBoundLiteralControl
            ' The constructor arguments give two static strings and one data-bound string,
            ' rendered in the order static 0, bound 0, static 1. Here the bound slot holds the row
            ' number and the static slots are only whitespace.
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                ")
            ctrl.SetStaticString(1, vbCrLf & "                            ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control9
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs when each grid row's template instance data-binds. BindingContainer is that row,
        ''' which implements IDataItemContainer.
        ''' </summary>
        Public Sub __DataBind__control9(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' DataItemIndex counts from zero across the whole data source when paging is not
            ' custom. With PageSize 50, the first row of page 2 has index 50 and shows "51".
            literal.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control9()
            ' The template container is reached through IParserAccessor, so AddParsedSubObject
            ' adds the literal as the container's child control.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As TemplateField
            Dim field As New TemplateField()
            ' The second argument is Nothing, so the template only builds controls and gives no
            ' values back for two-way binding. A new literal is built for each row.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8), Nothing)
            field.HeaderText = "No."
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As BoundField
            Dim field As New BoundField()
            ' The BoundField reads the StudentID member of each data item. A data source without a
            ' StudentID member makes binding fail.
            field.DataField = "StudentID"
            field.HeaderText = "Student ID"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As BoundField
            Dim field As New BoundField()
            ' Binds the data item's Surname member under the "Surname" header.
            field.DataField = "Surname"
            field.HeaderText = "Surname"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As BoundField
            Dim field As New BoundField()
            ' Binds the data item's FirstName member under the "First Name" header.
            field.DataField = "FirstName"
            field.HeaderText = "First Name"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As BoundField
            Dim field As New BoundField()
            ' Binds the data item's OtherName member under the "Other Name" header.
            field.DataField = "OtherName"
            field.HeaderText = "Other Name"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ' Static string 0 opens the anchor up to the opening quote of the script call's third
            ' argument, and static string 1 closes it. For StudentID 1042 the link becomes
            ' returnLookup('aspnetForm','ctl00_mainContent_txtStudentID','1042') followed by the
            ' Select text.
            ctrl.SetStaticString(0, vbCrLf & "                                <a href=""javascript:returnLookup('aspnetForm','ctl00_mainContent_txtStudentID','")
            ctrl.SetStaticString(1, "')"">" & vbCrLf & "                            Select</a>" & vbCrLf & "                            ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control16
            Return ctrl
        End Function

        Public Sub __DataBind__control16(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' Page.Eval evaluates against the data item currently being bound, so within each row
            ' it yields that row's StudentID as a string in the current culture.
            literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("StudentID"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control16()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control15), Nothing)
            ' The header says Demography, but the column's template only renders the Select link
            ' built above.
            field.HeaderText = "Demography"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As DataControlFieldCollection)
            ' The Add order sets the column order: No., Student ID, Surname, First Name, Other
            ' Name, then the Select link column.
            Dim numberField As TemplateField = __BuildControl__control7()
            __ctrl.Add(numberField)
            Dim studentIdField As BoundField = __BuildControl__control10()
            __ctrl.Add(studentIdField)
            Dim surnameField As BoundField = __BuildControl__control11()
            __ctrl.Add(surnameField)
            Dim firstNameField As BoundField = __BuildControl__control12()
            __ctrl.Add(firstNameField)
            Dim otherNameField As BoundField = __BuildControl__control13()
            __ctrl.Add(otherNameField)
            Dim selectField As TemplateField = __BuildControl__control14()
            __ctrl.Add(selectField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrdStudents() As GridView
            Dim ctrl As New GridView()
            grdStudents = ctrl
            ctrl.TemplateControl = Me
            ' SkinID is set before ApplyStyleSheetSkin, so the named gvData skin is the one
            ' applied rather than the default GridView skin.
            ctrl.SkinID = "gvData"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdStudents"
            ' With auto-generation off, only the six columns added below appear, whatever extra
            ' members the data items have.
            ctrl.AutoGenerateColumns = False
            ctrl.AllowPaging = True
            Dim keyNames As String() = New String(0) {}
            keyNames(0) = "StudentID"
            ' DataKeyNames makes the grid keep each row's StudentID in DataKeys, so page code can
            ' read the key of any row on the current page.
            ctrl.DataKeyNames = keyNames
            ' With paging on, each page shows at most 50 rows. For example, 120 results give pages
            ' of 50, 50 and 20.
            ctrl.PageSize = 50
            __BuildControl__control6(ctrl.Columns)
            ' When a GridView pages without a data source control, it throws if PageIndexChanging
            ' has no handler. The handler must set the new page index and bind the data again.
            AddHandler ctrl.PageIndexChanging, AddressOf grdStudents_PageIndexChanging
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Content for the mainContent placeholder begins with the script include, two folders
            ' up from this page's folder, and then opens the filter table.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf & "    <table class=""admintable"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Student ID:</td>" & vbCrLf & "            <td>"))
            Dim studentIdBox As TextBox = __BuildControltxtStudentID()
            parser.AddParsedSubObject(studentIdBox)
            ' Each literal closes the previous cell and row and opens the next label-and-input
            ' row, so the controls fall into their table cells in the order they are added.
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Surname:</td>" & vbCrLf & "            <td>"))
            Dim lastNameBox As TextBox = __BuildControltxtLastName()
            parser.AddParsedSubObject(lastNameBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>First Name:</td>" & vbCrLf & "            <td>"))
            Dim firstNameBox As TextBox = __BuildControltxtFirstName()
            parser.AddParsedSubObject(firstNameBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Other Name:</td>" & vbCrLf & "            <td>"))
            Dim otherNameBox As TextBox = __BuildControltxtOtherName()
            parser.AddParsedSubObject(otherNameBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Sex:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim sexList As DropDownList = __BuildControldopSex()
            parser.AddParsedSubObject(sexList)
            ' Closes the Sex row and opens a centred full-width cell for the Find button.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        " & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""2"" align=""center"">" & vbCrLf & "                "))
            Dim findButton As Button = __BuildControlbtnFind()
            parser.AddParsedSubObject(findButton)
            ' Closes the filter table and adds spacing. The results grid follows outside the
            ' table.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""3"">&nbsp;&nbsp;</td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    <br /><br />" & vbCrLf & "    "))
            Dim studentsGrid As GridView = __BuildControlgrdStudents()
            parser.AddParsedSubObject(studentsGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myfund_students_search_aspx)
            ' Setting MasterPageFile here, during FrameworkInitialize, comes before PreInit, which
            ' is early enough for the master to apply.
            __ctrl.MasterPageFile = "~/myFund/iFund.master"
            __ctrl.Title = "myFund: Search Student"
            ' InitializeCulture runs before any content is registered, so culture settings are in
            ' place when the row numbers and StudentIDs are formatted with CurrentCulture.
            Me.InitializeCulture()
            ' The builder is only registered here and runs later, when the master instantiates the
            ' mainContent placeholder. The page fields stay unset until then, and nesting under
            ' that placeholder produces the ctl00_mainContent_ client ID prefix.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The order matters: the base setup first, then the resource pointer, the control
            ' tree, the file dependencies, and last the input validation flag.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' ValidateInput only marks the request collections, such as Form, QueryString and
            ' Cookies, so they are checked for dangerous input when they are first read.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed constant. The balance page class returns a different one.
            Return 865612494
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            ' Passes straight to the base Page pipeline, which runs the lifecycle and the handlers
            ' wired above.
            MyBase.ProcessRequest(context)
        End Sub
    End Class

    ''' <summary>
    ''' Builds the balance page, which looks up one student by ID and shows the student's name and
    ''' current balance. It uses the same shared-field, constructor and FrameworkInitialize pattern
    ''' as the search page.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfund_students_balance_aspx
        Inherits myFund_Students_Balance
        Implements System.Web.SessionState.IRequiresSessionState, IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myFund/Students/Balance.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/myFund/Students/Balance.aspx"
                dependencies(1) = "~/myFund/iFund.master"
                dependencies(2) = "~/myFund/iFund.master.cs"
                dependencies(3) = "~/myFund/Students/Balance.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' As on the search page, this runs on every construction and is measured in seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            ' The hidden field is not skinned. Its value travels with each postback.
            Dim ctrl As New HiddenField()
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Label
            Dim ctrl As New Label()
            lblError = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblError"
            ' With view state off, text put in the label lasts only for the response that sets it
            ' and must be set again on each request.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As Panel
            Dim ctrl As New Panel()
            pnlError = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlError"
            ' Starts hidden. While Visible is False, neither the panel nor its error markup is
            ' rendered.
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            ' Wraps the error label in a definition list and unordered list, giving the message
            ' the page's error styling.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = __BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim ctrl As New Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ' Heading text shown in the table's header row.
            ctrl.Text = "Check Student's Current Balance"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim ctrl As New Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ' Starts empty, so the second header row renders with no text until page code sets it.
            ctrl.Text = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtStudentID() As TextBox
            Dim ctrl As New TextBox()
            ' The client ID this box gets inside mainContent, ctl00_mainContent_txtStudentID, is
            ' the ID the search page's Select links pass to returnLookup.
            txtStudentID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtStudentID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ' The validator finds txtStudentID by server ID within the same naming container. Both
            ' controls sit in the mainContent template, so the lookup works.
            ctrl.ControlToValidate = "txtStudentID"
            ctrl.ErrorMessage = "Required"
            ' The group matches btnFind's, so only the Details button triggers this check. An
            ' empty ID blocks that postback.
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            ' The "*" child becomes the validator's Text, shown next to the box, while
            ' ErrorMessage "Required" is what a validation summary would list.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFind() As Button
            Dim ctrl As New Button()
            btnFind = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnFind"
            ctrl.Text = "Details"
            ' Joins the "Validator" group, so clicking Details validates txtStudentID before
            ' btnFind_Click runs.
            ctrl.ValidationGroup = "Validator"
            ctrl.CssClass = "button"
            AddHandler ctrl.Click, AddressOf btnFind_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtName() As TextBox
            Dim ctrl As New TextBox()
            txtName = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtName"
            ' A ReadOnly TextBox ignores posted changes to its value, so the displayed name can
            ' only be set by server code.
            ctrl.ReadOnly = True
            ' A fixed pixel width of 238.
            ctrl.Width = New Unit(238.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblBal() As Label
            Dim ctrl As New Label()
            lblBal = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblBal"
            ' Caption for the balance row, built as a Label so page code can change it.
            ctrl.Text = "Current Balance"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBalance() As TextBox
            Dim ctrl As New TextBox()
            txtBalance = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtBalance"
            ' ReadOnly, like txtName, so the balance shown cannot be changed through a postback.
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlDisplay() As Panel
            Dim ctrl As New Panel()
            pnlDisplay = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlDisplay"
            ' The name and balance rows start hidden and appear only once page code makes the
            ' panel visible.
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            ' The panel's children are table rows: a name row, then a row pairing the balance
            ' label with the balance box.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                " & vbCrLf & "                <tr>" & vbCrLf & "                <td> Student Name</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim nameBox As TextBox = __BuildControltxtName()
            parser.AddParsedSubObject(nameBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>" & vbCrLf & "                  <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim balanceLabel As Label = __BuildControllblBal()
            parser.AddParsedSubObject(balanceLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim balanceBox As TextBox = __BuildControltxtBalance()
            parser.AddParsedSubObject(balanceBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>                " & vbCrLf & "                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Loads the shared script file that provides popSecondaryLarge, used by the Search
            ' link below.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
            Dim idField As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(idField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim errorPanel As Panel = __BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "            </thead>" & vbCrLf & "            <tbody>" & vbCrLf & "                <tr>" & vbCrLf & "<td>Student ID</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim studentIdBox As TextBox = __BuildControltxtStudentID()
            parser.AddParsedSubObject(studentIdBox)
            ' Placed right after the box, so the "*" appears beside the Student ID input.
            Dim studentIdValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(studentIdValidator)
            ' Opens the search page with lookup=Y. Its Select links target
            ' 'ctl00_mainContent_txtStudentID', which is the client ID of the txtStudentID box
            ' built above on this page. The path starts with /velveRia, so it only resolves when
            ' the site is served under that application root.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<a href=""javascript:popSecondaryLarge('/velveRia/myFund/Students/Search.aspx?lookup=Y')"">Search</a>" & vbCrLf))
            ' The Details button follows the Search link in the same cell.
            Dim findButton As Button = __BuildControlbtnFind()
            parser.AddParsedSubObject(findButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>      " & vbCrLf & vbCrLf & "           " & vbCrLf & "                "))
            ' The result panel comes after the input row, so its rows render below it.
            Dim displayPanel As Panel = __BuildControlpnlDisplay()
            parser.AddParsedSubObject(displayPanel)
            ' The Back button is plain client-side HTML. It goes to Default.aspx relative to the
            ' current URL and does not post back.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                      " & vbCrLf & "                 <tr>" & vbCrLf & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf & "<input type=""button"" value=""Back"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</tbody>            " & vbCrLf & "        </table>      " & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myfund_students_balance_aspx)
            __ctrl.MasterPageFile = "~/myFund/iFund.master"
            ' The title is set from this literal on every request.
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' As on the search page, the content builder runs only when the master fills
            ' mainContent, so the fields are set only from then on.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            ' Builds the tree before the dependencies and validation, in the same order as the
            ' search page.
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Marks the request collections for validation when they are read.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Fixed constant, different from the search page class's.
            Return 551178027
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            ' Passes straight to the base Page pipeline, which runs the validators and the Details
            ' click handler.
            MyBase.ProcessRequest(context)
        End Sub
    End Class

End Namespace
