' Builds the screen for reprinting student payment receipts and places it inside the master page's
' "mainContent" placeholder. FrameworkInitialize runs __BuildControlTree, which registers
' __BuildControlContent1 as the content template. That method writes the literal HTML and calls
' one builder per server control in render order, and each builder stores its control in the
' matching inherited field so the inherited page code can read and change it. Three validation
' groups keep the lookups apart: "Find" for the student ID, "FindReceipt" for the receipt number,
' and "Validator" for the year and term lists that feed the payments grid. Shared fields hold the
' string resource and file dependencies; the first instance fills them and later instances reuse
' them.
Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>  _
Public Class myfund_students_reprint_aspx
    Inherits Global.myFund_Students_Reprint
    Implements Global.System.Web.IHttpHandler
    
    ''' <summary>
    ''' Shared by every instance of the page. It stays false until a constructor has filled the two
    ''' fields below, so later requests skip that setup.
    ''' </summary>
    Private Shared __initialized As Boolean
    
    ''' <summary>
    ''' Handle to the page's embedded string resource. FrameworkInitialize passes it to
    ''' SetStringResourcePointer so that CreateResourceBasedLiteralControl can read text from it by
    ''' offset and length.
    ''' </summary>
    Private Shared __stringResource As Object
    
    ''' <summary>
    ''' Wrapped list of files the page depends on. When any of them changes, ASP.NET discards this
    ''' page type and builds it again.
    ''' </summary>
    Private Shared __fileDependencies As Object
    
    ''' <summary>
    ''' Each request gets a new page instance, so this runs on every request. The block that reads
    ''' the resource and the dependencies runs only while the shared __initialized flag is still
    ''' false.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        ' Set before the shared block so that the page knows its own virtual path from the moment
        ' it is constructed.
        Me.AppRelativeVirtualPath = "~/myFund/Students/Reprint.aspx"
        If (Global.ASP.myfund_students_reprint_aspx.__initialized = false) Then
            Global.ASP.myfund_students_reprint_aspx.__stringResource = Me.ReadStringResource
            ' VB array bounds are upper bounds, so dependencies(3) holds four paths: the page, the
            ' master page and the two code files listed below.
            Dim dependencies(3) As String
            dependencies(0) = "~/myFund/Students/Reprint.aspx"
            dependencies(1) = "~/myFund/iFund.master"
            dependencies(2) = "~/myFund/iFund.master.cs"
            dependencies(3) = "~/myFund/Students/Reprint.aspx.cs"
            Global.ASP.myfund_students_reprint_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            ' Set only after both shared fields are filled. Any instance that sees true can
            ' therefore use them directly.
            Global.ASP.myfund_students_reprint_aspx.__initialized = true
        End If
        ' ScriptTimeout is measured in seconds. It is set on every construction, outside the
        ' once-only block, because it belongs to the current request rather than to the shared
        ' state.
        Me.Server.ScriptTimeout = 30000000
    End Sub
    
    ''' <summary>
    ''' Creates the hidden field hdnID, which has no markup around it. Its value posts back with the
    ''' form. Because it renders inside the master's naming container, client script has to address
    ''' it by its rendered ClientID, not by the bare ID "hdnID".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlhdnID() As Global.System.Web.UI.WebControls.HiddenField
        Dim __ctrl As Global.System.Web.UI.WebControls.HiddenField
        __ctrl = New Global.System.Web.UI.WebControls.HiddenField()
        Me.hdnID = __ctrl
        __ctrl.TemplateControl = Me
        
        __ctrl.ID = "hdnID"
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the label that carries the error text inside pnlError. It is built only from
    ''' __BuildControlpnlError, so it always lives inside that panel.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControllblError() As Global.System.Web.UI.WebControls.Label
        Dim __ctrl As Global.System.Web.UI.WebControls.Label
        __ctrl = New Global.System.Web.UI.WebControls.Label()
        Me.lblError = __ctrl
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "lblError"
        ' With view state off, text set in one request is not restored on the next postback. The
        ' message therefore disappears unless the code sets it again.
        __ctrl.EnableViewState = false
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the error panel. Its content is a definition-list wrapper with lblError placed in
    ''' the middle.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlpnlError() As Global.System.Web.UI.WebControls.Panel
        Dim __ctrl As Global.System.Web.UI.WebControls.Panel
        __ctrl = New Global.System.Web.UI.WebControls.Panel()
        Me.pnlError = __ctrl
        
        __ctrl.TemplateControl = Me
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "pnlError"
        ' A hidden panel renders none of its children. Showing an error needs both Visible = true
        ' here and text on lblError.
        __ctrl.Visible = false
        
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl,Global.System.Web.UI.IParserAccessor)
        
        ' This opening markup and the closing markup added after the label must surround lblError
        ' in this order, or the list tags come out unbalanced.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    <dl id=""system-message"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        <dt class=""error"">Error</dt>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            <dd class=""error message fade"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"            <ul>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    "))
        
        Dim __ctrl1 As Global.System.Web.UI.WebControls.Label = Me.__BuildControllblError
        
        parser.AddParsedSubObject(__ctrl1)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&"            </ul>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            </dd>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    </dl>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    "))
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the heading label for the lookup table. It starts with fixed text and can be changed
    ''' later through the lbTable field.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControllbTable() As Global.System.Web.UI.WebControls.Label
        Dim __ctrl As Global.System.Web.UI.WebControls.Label
        __ctrl = New Global.System.Web.UI.WebControls.Label()
        Me.lbTable = __ctrl
        
        __ctrl.TemplateControl = Me
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "lbTable"
        __ctrl.Text = "Re-print Student Payment Receipt"
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates an information label that starts empty. Because it sits in its own full-width row,
    ''' any text set later appears under the heading.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControllblinform() As Global.System.Web.UI.WebControls.Label
        Dim __ctrl As Global.System.Web.UI.WebControls.Label
        __ctrl = New Global.System.Web.UI.WebControls.Label()
        Me.lblinform = __ctrl
        
        __ctrl.TemplateControl = Me
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "lblinform"
        __ctrl.Text = ""
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the student ID box. Both RequiredFieldValidator2 and the "Find" group depend on this
    ''' control's ID.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControltxtStudentID() As Global.System.Web.UI.WebControls.TextBox
        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox
        __ctrl = New Global.System.Web.UI.WebControls.TextBox()
        Me.txtStudentID = __ctrl
        
        __ctrl.TemplateControl = Me
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "txtStudentID"
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the required check for the student ID. It belongs to the "Find" group, so only
    ''' controls in that group, such as btnFind, trigger it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlRequiredFieldValidator2() As Global.System.Web.UI.WebControls.RequiredFieldValidator
        Dim __ctrl As Global.System.Web.UI.WebControls.RequiredFieldValidator
        __ctrl = New Global.System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator2 = __ctrl
        
        __ctrl.TemplateControl = Me
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "RequiredFieldValidator2"
        ' ControlToValidate takes the server ID. The lookup works because the validator and
        ' txtStudentID sit in the same content template container.
        __ctrl.ControlToValidate = "txtStudentID"
        __ctrl.ErrorMessage = "Required"
        __ctrl.ValidationGroup = "Find"
        
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl,Global.System.Web.UI.IParserAccessor)
        
        ' The "*" child content is what appears next to the box when the check fails. ErrorMessage
        ' is used only by a validation summary, and none is declared here.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the "Display" button for the student ID lookup. It validates only the "Find" group,
    ''' so empty receipt or year fields never block it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlbtnFind() As Global.System.Web.UI.WebControls.Button
        Dim __ctrl As Global.System.Web.UI.WebControls.Button
        __ctrl = New Global.System.Web.UI.WebControls.Button()
        Me.btnFind = __ctrl
        
        __ctrl.TemplateControl = Me
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "btnFind"
        __ctrl.Text = "Display"
        ' Validation runs before Click, but Click still fires when the check fails. The handler
        ' has to test Page.IsValid itself if it must not proceed on empty input.
        __ctrl.ValidationGroup = "Find"
        __ctrl.CssClass = "button"
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(63,Global.System.Web.UI.WebControls.UnitType.Pixel)
        ' btnFind_Click is defined in the inherited class. This line only wires it to this
        ' instance's button.
        AddHandler __ctrl.Click, AddressOf Me.btnFind_Click
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the receipt number box, which RequiredFieldValidator3 checks by this ID.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControltxtReceiptNo() As Global.System.Web.UI.WebControls.TextBox
        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox
        __ctrl = New Global.System.Web.UI.WebControls.TextBox()
        Me.txtReceiptNo = __ctrl
        
        __ctrl.TemplateControl = Me
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "txtReceiptNo"
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the required check for the receipt number. It belongs to the "FindReceipt" group, so
    ''' it fires only when btnFindReceipt posts.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlRequiredFieldValidator3() As Global.System.Web.UI.WebControls.RequiredFieldValidator
        Dim __ctrl As Global.System.Web.UI.WebControls.RequiredFieldValidator
        __ctrl = New Global.System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator3 = __ctrl
        
        __ctrl.TemplateControl = Me
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "RequiredFieldValidator3"
        __ctrl.ControlToValidate = "txtReceiptNo"
        __ctrl.ErrorMessage = "Required"
        __ctrl.ValidationGroup = "FindReceipt"
        
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl,Global.System.Web.UI.IParserAccessor)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the "Find" button for the receipt lookup. It shares the 63-pixel width and "button"
    ''' class with btnFind so the two rows line up.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlbtnFindReceipt() As Global.System.Web.UI.WebControls.Button
        Dim __ctrl As Global.System.Web.UI.WebControls.Button
        __ctrl = New Global.System.Web.UI.WebControls.Button()
        Me.btnFindReceipt = __ctrl
        
        __ctrl.TemplateControl = Me
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "btnFindReceipt"
        __ctrl.Text = "Find"
        ' Matching group names tie this button to RequiredFieldValidator3 and to nothing else.
        ' Renaming either side silently stops the check.
        __ctrl.ValidationGroup = "FindReceipt"
        __ctrl.CssClass = "button"
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(63,Global.System.Web.UI.WebControls.UnitType.Pixel)
        ' The Click handler lives in the inherited class. As with btnFind, it runs even when the
        ' group is invalid, unless it checks Page.IsValid.
        AddHandler __ctrl.Click, AddressOf Me.btnFindReceipt_Click
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the heading label for the payment details table inside pnlDisplay.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControllblPSchInfo() As Global.System.Web.UI.WebControls.Label
        Dim __ctrl As Global.System.Web.UI.WebControls.Label
        __ctrl = New Global.System.Web.UI.WebControls.Label()
        Me.lblPSchInfo = __ctrl
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "lblPSchInfo"
        __ctrl.Text = "Student Payment Details"
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the student name box. It is read-only, so it only displays data.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControltxtName() As Global.System.Web.UI.WebControls.TextBox
        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox
        __ctrl = New Global.System.Web.UI.WebControls.TextBox()
        Me.txtName = __ctrl
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "txtName"
        ' A read-only TextBox ignores posted values. Whatever the browser sends back, Text keeps
        ' the value the server last set, carried in view state.
        __ctrl.ReadOnly = true
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(238,Global.System.Web.UI.WebControls.UnitType.Pixel)
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the caption label for the school year row of the details table.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControllbTitle() As Global.System.Web.UI.WebControls.Label
        Dim __ctrl As Global.System.Web.UI.WebControls.Label
        __ctrl = New Global.System.Web.UI.WebControls.Label()
        Me.lbTitle = __ctrl
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "lbTitle"
        __ctrl.Text = "School Year:"
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the placeholder item "-" with an empty value. The required check on dopSchYear
    ''' treats that value as "nothing chosen".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control3() As Global.System.Web.UI.WebControls.ListItem
        Dim __ctrl As Global.System.Web.UI.WebControls.ListItem
        __ctrl = New Global.System.Web.UI.WebControls.ListItem()
        
        __ctrl.Text = "-"
        __ctrl.Value = ""
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Puts the placeholder into dopSchYear's Items before any data binding. With
    ''' AppendDataBoundItems set, it stays as the first entry.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim listItem1 As Global.System.Web.UI.WebControls.ListItem
        listItem1 = Me.__BuildControl__control3
        __ctrl.Add(listItem1)
    End Sub
    
    ''' <summary>
    ''' Creates the school year list. Bound rows supply AcademicYear as the text and YearID as the
    ''' value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControldopSchYear() As Global.System.Web.UI.WebControls.DropDownList
        Dim __ctrl As Global.System.Web.UI.WebControls.DropDownList
        __ctrl = New Global.System.Web.UI.WebControls.DropDownList()
        Me.dopSchYear = __ctrl
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "dopSchYear"
        ' Bound items are added after the existing "-" entry instead of replacing it. Binding
        ' again without clearing Items first adds each year a second time.
        __ctrl.AppendDataBoundItems = true
        ' Each change of selection posts back at once and raises dopSchYear_SelectedIndexChanged
        ' from the inherited class.
        __ctrl.AutoPostBack = true
        __ctrl.DataTextField = "AcademicYear"
        __ctrl.DataValueField = "YearID"
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(100,Global.System.Web.UI.WebControls.UnitType.Pixel)
        Me.__BuildControl__control2(__ctrl.Items)
        AddHandler __ctrl.SelectedIndexChanged, AddressOf Me.dopSchYear_SelectedIndexChanged
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the required check for the school year list. InitialValue keeps its default empty
    ''' string, so leaving "-" selected, whose value is empty, fails the check; choosing any bound
    ''' year passes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlRequiredFieldValidator4() As Global.System.Web.UI.WebControls.RequiredFieldValidator
        Dim __ctrl As Global.System.Web.UI.WebControls.RequiredFieldValidator
        __ctrl = New Global.System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator4 = __ctrl
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "RequiredFieldValidator4"
        __ctrl.ControlToValidate = "dopSchYear"
        __ctrl.ErrorMessage = "Required"
        ' Shares the "Validator" group with RequiredFieldValidator1 and btnGetFees, so pressing
        ' "Get Payments" checks both lists together.
        __ctrl.ValidationGroup = "Validator"
        
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl,Global.System.Web.UI.IParserAccessor)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the caption label for the term row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControllblProg() As Global.System.Web.UI.WebControls.Label
        Dim __ctrl As Global.System.Web.UI.WebControls.Label
        __ctrl = New Global.System.Web.UI.WebControls.Label()
        Me.lblProg = __ctrl
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "lblProg"
        __ctrl.Text = "Term Name:"
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the "-" placeholder for the term list. It has the same empty value as the year
    ''' placeholder, so the same required rule applies.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control5() As Global.System.Web.UI.WebControls.ListItem
        Dim __ctrl As Global.System.Web.UI.WebControls.ListItem
        __ctrl = New Global.System.Web.UI.WebControls.ListItem()
        
        __ctrl.Text = "-"
        __ctrl.Value = ""
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Adds the term placeholder before binding, for the same reason as the year list.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control4(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim listItem1 As Global.System.Web.UI.WebControls.ListItem
        listItem1 = Me.__BuildControl__control5
        __ctrl.Add(listItem1)
    End Sub
    
    ''' <summary>
    ''' Creates the term list, bound on TermName as the text and TermID as the value. It has no
    ''' AutoPostBack, so a new selection reaches the server only with the next postback, such as a
    ''' click on btnGetFees.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControldopTerm() As Global.System.Web.UI.WebControls.DropDownList
        Dim __ctrl As Global.System.Web.UI.WebControls.DropDownList
        __ctrl = New Global.System.Web.UI.WebControls.DropDownList()
        Me.dopTerm = __ctrl
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "dopTerm"
        ' Keeps the "-" entry ahead of bound terms. Rebinding, for example after a new year is
        ' chosen, duplicates terms unless Items is cleared and the placeholder added back.
        __ctrl.AppendDataBoundItems = true
        __ctrl.DataTextField = "TermName"
        __ctrl.DataValueField = "TermID"
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(100,Global.System.Web.UI.WebControls.UnitType.Pixel)
        Me.__BuildControl__control4(__ctrl.Items)
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the required check for the term list. Leaving "-" selected fails it, because its
    ''' value equals the default empty InitialValue.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlRequiredFieldValidator1() As Global.System.Web.UI.WebControls.RequiredFieldValidator
        Dim __ctrl As Global.System.Web.UI.WebControls.RequiredFieldValidator
        __ctrl = New Global.System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator1 = __ctrl
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "RequiredFieldValidator1"
        __ctrl.ControlToValidate = "dopTerm"
        __ctrl.ErrorMessage = "Required"
        __ctrl.ValidationGroup = "Validator"
        
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl,Global.System.Web.UI.IParserAccessor)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the "Get Payments" button. It validates the year and term lists through the
    ''' "Validator" group, and its Click handler comes from the inherited class.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlbtnGetFees() As Global.System.Web.UI.WebControls.Button
        Dim __ctrl As Global.System.Web.UI.WebControls.Button
        __ctrl = New Global.System.Web.UI.WebControls.Button()
        Me.btnGetFees = __ctrl
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "btnGetFees"
        __ctrl.Text = "Get Payments"
        __ctrl.CssClass = "button"
        __ctrl.ValidationGroup = "Validator"
        AddHandler __ctrl.Click, AddressOf Me.btnGetFees_Click
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the first grid column, a select button labelled "Print". Clicking it does not edit
    ''' the row; it raises the grid's SelectedIndexChanging event with that row's index.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control7() As Global.System.Web.UI.WebControls.CommandField
        Dim __ctrl As Global.System.Web.UI.WebControls.CommandField
        __ctrl = New Global.System.Web.UI.WebControls.CommandField()
        
        __ctrl.ButtonType = Global.System.Web.UI.WebControls.ButtonType.Button
        __ctrl.SelectText = "Print"
        __ctrl.ShowCancelButton = false
        __ctrl.ShowSelectButton = true
        __ctrl.ControlStyle.CssClass = "button"
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' The arguments (2,1) give two fixed strings and one data-bound slot. Output is fixed string
    ''' 0, then the bound value, then fixed string 1, which places the row number between
    ''' whitespace.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control10() As Global.System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2,1)
        
        __ctrl.TemplateControl = Me
        
        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                   ")
        __ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                ")
        
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control10
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Runs once for each grid row as the row data-binds. BindingContainer is the row, and
    ''' DataItemIndex counts across the whole data source rather than within the page. With the
    ''' grid's default PageSize of 10, the first row of the second page has index 10 and shows 11.
    ''' </summary>
    Public Sub __DataBind__control10(ByVal sender As Object, ByVal e As System.EventArgs) 
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl = CType(sender,Global.System.Web.UI.DataBoundLiteralControl)
        
        Dim Container As Global.System.Web.UI.IDataItemContainer
        Container = CType(__ctrl.BindingContainer,Global.System.Web.UI.IDataItemContainer)
        
        ' Formats the number with the current culture. For row numbers this changes only digit
        ' formatting, not the value.
        __ctrl.SetDataBoundString(0,System.Convert.ToString((Container.DataItemIndex + 1), System.Globalization.CultureInfo.CurrentCulture))
        
    End Sub
    
    ''' <summary>
    ''' Instantiates the "No" column's template into each row's cell, adding the numbering literal
    ''' as that cell's only child.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control9(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control10
        
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl,Global.System.Web.UI.IParserAccessor)
        
        parser.AddParsedSubObject(__ctrl1)
        
    End Sub
    
    ''' <summary>
    ''' Creates the "No" column. Passing Nothing as the extract method means the template offers no
    ''' two-way binding values back to the grid.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control8() As Global.System.Web.UI.WebControls.TemplateField
        Dim __ctrl As Global.System.Web.UI.WebControls.TemplateField
        __ctrl = New Global.System.Web.UI.WebControls.TemplateField()
        
        __ctrl.ItemTemplate = New Global.System.Web.UI.CompiledBindableTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control9), Nothing)
        __ctrl.HeaderText = "No"
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' The next seven builders create bound columns. Each DataField must name a column in the bound
    ''' data, or binding throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control11() As Global.System.Web.UI.WebControls.BoundField
        Dim __ctrl As Global.System.Web.UI.WebControls.BoundField
        __ctrl = New Global.System.Web.UI.WebControls.BoundField()
        
        __ctrl.DataField = "ReceiptNo"
        __ctrl.HeaderText = "Receipt No"
        
        Return __ctrl
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control12() As Global.System.Web.UI.WebControls.BoundField
        Dim __ctrl As Global.System.Web.UI.WebControls.BoundField
        __ctrl = New Global.System.Web.UI.WebControls.BoundField()
        
        __ctrl.DataField = "PaymentType"
        __ctrl.HeaderText = "Payment Type"
        
        Return __ctrl
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control13() As Global.System.Web.UI.WebControls.BoundField
        Dim __ctrl As Global.System.Web.UI.WebControls.BoundField
        __ctrl = New Global.System.Web.UI.WebControls.BoundField()
        
        __ctrl.DataField = "Amount"
        __ctrl.HeaderText = "Amount"
        
        Return __ctrl
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control14() As Global.System.Web.UI.WebControls.BoundField
        Dim __ctrl As Global.System.Web.UI.WebControls.BoundField
        __ctrl = New Global.System.Web.UI.WebControls.BoundField()
        
        ' No DataFormatString is set, so the date renders with the value's default formatting
        ' under the current culture.
        __ctrl.DataField = "PaymentDate"
        __ctrl.HeaderText = "PaymentDate"
        
        Return __ctrl
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control15() As Global.System.Web.UI.WebControls.BoundField
        Dim __ctrl As Global.System.Web.UI.WebControls.BoundField
        __ctrl = New Global.System.Web.UI.WebControls.BoundField()
        
        __ctrl.DataField = "PaymentAs"
        __ctrl.HeaderText = "Payment As"
        
        Return __ctrl
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control16() As Global.System.Web.UI.WebControls.BoundField
        Dim __ctrl As Global.System.Web.UI.WebControls.BoundField
        __ctrl = New Global.System.Web.UI.WebControls.BoundField()
        
        __ctrl.DataField = "Payee"
        __ctrl.HeaderText = "Payed By"
        
        Return __ctrl
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control17() As Global.System.Web.UI.WebControls.BoundField
        Dim __ctrl As Global.System.Web.UI.WebControls.BoundField
        __ctrl = New Global.System.Web.UI.WebControls.BoundField()
        
        __ctrl.DataField = "CashierID"
        __ctrl.HeaderText = "Cashier"
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Adds the columns in display order: Print, No, then ReceiptNo, PaymentType, Amount,
    ''' PaymentDate, PaymentAs, Payee and CashierID, nine in all. Reordering these Add calls
    ''' reorders the grid.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control6(ByVal __ctrl As Global.System.Web.UI.WebControls.DataControlFieldCollection)
        Dim field1 As Global.System.Web.UI.WebControls.CommandField
        field1 = Me.__BuildControl__control7
        __ctrl.Add(field1)
        
        Dim field2 As Global.System.Web.UI.WebControls.TemplateField
        field2 = Me.__BuildControl__control8
        __ctrl.Add(field2)
        
        Dim field3 As Global.System.Web.UI.WebControls.BoundField
        field3 = Me.__BuildControl__control11
        __ctrl.Add(field3)
        
        Dim field4 As Global.System.Web.UI.WebControls.BoundField
        field4 = Me.__BuildControl__control12
        __ctrl.Add(field4)
        
        Dim field5 As Global.System.Web.UI.WebControls.BoundField
        field5 = Me.__BuildControl__control13
        __ctrl.Add(field5)
        
        Dim field6 As Global.System.Web.UI.WebControls.BoundField
        field6 = Me.__BuildControl__control14
        __ctrl.Add(field6)
        
        Dim field7 As Global.System.Web.UI.WebControls.BoundField
        field7 = Me.__BuildControl__control15
        __ctrl.Add(field7)
        
        Dim field8 As Global.System.Web.UI.WebControls.BoundField
        field8 = Me.__BuildControl__control16
        __ctrl.Add(field8)
        
        Dim field9 As Global.System.Web.UI.WebControls.BoundField
        field9 = Me.__BuildControl__control17
        __ctrl.Add(field9)
        
    End Sub
    
    ''' <summary>
    ''' Creates the payments grid. Select and page events go to handlers in the inherited class.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlgrd() As Global.System.Web.UI.WebControls.GridView
        Dim __ctrl As Global.System.Web.UI.WebControls.GridView
        __ctrl = New Global.System.Web.UI.WebControls.GridView()
        Me.grd = __ctrl
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "grd"
        ' Only the nine declared columns render. Extra fields in the data source are not shown.
        __ctrl.AutoGenerateColumns = false
        ' New String(10) holds eleven names. For each row the grid keeps all eleven values in
        ' DataKeys, including Balance, BankID and PaymentVoucher, which have no visible column, so
        ' handlers can read them by row index. Every name must exist in the bound data.
        __ctrl.DataKeyNames = New String(10) {"TermID", "ReceiptNo", "PaymentType", "Amount", "PaymentDate", "PaymentAs", "Payee", "CashierID", "Balance", "BankID", "PaymentVoucher"}
        ' With paging on and data supplied by code, the grid relies on the PageIndexChanging
        ' handler. That handler has to set PageIndex to the new index and bind again, or the page
        ' does not change.
        __ctrl.AllowPaging = true
        Me.__BuildControl__control6(__ctrl.Columns)
        AddHandler __ctrl.PageIndexChanging, AddressOf Me.grd_PageIndexChanging
        ' Fires when a row's "Print" button is clicked. The handler gets the row index in
        ' NewSelectedIndex and can look up that row's DataKeys.
        AddHandler __ctrl.SelectedIndexChanging, AddressOf Me.grd_SelectedIndexChanging
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Creates the hidden details panel holding the student name, year and term selectors, the Get
    ''' Payments button and the payments grid.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlpnlDisplay() As Global.System.Web.UI.WebControls.Panel
        Dim __ctrl As Global.System.Web.UI.WebControls.Panel
        __ctrl = New Global.System.Web.UI.WebControls.Panel()
        Me.pnlDisplay = __ctrl
        
        __ctrl.TemplateControl = Me
        
        __ctrl.ApplyStyleSheetSkin(Me)
        
        __ctrl.ID = "pnlDisplay"
        ' While hidden, none of its children render, the grid included. Code must make the panel
        ' visible before any of these controls can show.
        __ctrl.Visible = false
        
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl,Global.System.Web.UI.IParserAccessor)
        
        ' The opening table markup puts lblPSchInfo in a header cell that spans two columns. The
        ' literal pieces that follow open and close each row around the controls.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<table class=""adminlist""> "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<thead>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            <tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                <th colspan=""2"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    "))
        
        Dim __ctrl1 As Global.System.Web.UI.WebControls.Label = Me.__BuildControllblPSchInfo
        
        parser.AddParsedSubObject(__ctrl1)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                </th>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            </tr>           "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        </thead> "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        <tbody>                "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                <tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                <td> Student Name</td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                <td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    "))
        
        Dim __ctrl2 As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtName
        
        parser.AddParsedSubObject(__ctrl2)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                 </tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                 <tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    <td>"))
        
        Dim __ctrl3 As Global.System.Web.UI.WebControls.Label = Me.__BuildControllbTitle
        
        parser.AddParsedSubObject(__ctrl3)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    <td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        "))
        
        Dim __ctrl4 As Global.System.Web.UI.WebControls.DropDownList = Me.__BuildControldopSchYear
        
        parser.AddParsedSubObject(__ctrl4)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        "))
        
        Dim __ctrl5 As Global.System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator4
        
        parser.AddParsedSubObject(__ctrl5)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                </tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                <tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    <td>"))
        
        Dim __ctrl6 As Global.System.Web.UI.WebControls.Label = Me.__BuildControllblProg
        
        parser.AddParsedSubObject(__ctrl6)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    <td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "))
        
        Dim __ctrl7 As Global.System.Web.UI.WebControls.DropDownList = Me.__BuildControldopTerm
        
        parser.AddParsedSubObject(__ctrl7)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        "))
        
        Dim __ctrl8 As Global.System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator1
        
        parser.AddParsedSubObject(__ctrl8)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                </tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                <tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                <td></td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                <td>"))
        
        Dim __ctrl9 As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnGetFees
        
        parser.AddParsedSubObject(__ctrl9)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(" </td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                </tr>                "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                 </tbody>  "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                             "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  </table>              "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  "))
        
        ' The grid sits after the closing table tag but still inside the panel, so it follows the
        ' panel's visibility.
        Dim __ctrl10 As Global.System.Web.UI.WebControls.GridView = Me.__BuildControlgrd
        
        parser.AddParsedSubObject(__ctrl10)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"   "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&" "))
        
        Return __ctrl
    End Function
    
    ''' <summary>
    ''' Fills the "mainContent" placeholder. Children are added in render order: script include,
    ''' hidden field, error panel, lookup table, then the details panel and the trailing resource
    ''' text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl,Global.System.Web.UI.IParserAccessor)
        
        ' The relative script path resolves from the page's folder two levels down, so moving the
        ' page to another depth changes which file the browser loads.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&""))
        
        Dim __ctrl1 As Global.System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnID
        
        parser.AddParsedSubObject(__ctrl1)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&""))
        
        Dim __ctrl2 As Global.System.Web.UI.WebControls.Panel = Me.__BuildControlpnlError
        
        parser.AddParsedSubObject(__ctrl2)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    <table class=""adminlist"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            <thead>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                <tr><th colspan=""2"">"))
        
        Dim __ctrl3 As Global.System.Web.UI.WebControls.Label = Me.__BuildControllbTable
        
        parser.AddParsedSubObject(__ctrl3)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</th>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    </tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                <tr><td colspan=""2"">"))
        
        Dim __ctrl4 As Global.System.Web.UI.WebControls.Label = Me.__BuildControllblinform
        
        parser.AddParsedSubObject(__ctrl4)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                    </tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            </thead>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                <tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<td>Student ID</td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&""))
        
        Dim __ctrl5 As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtStudentID
        
        parser.AddParsedSubObject(__ctrl5)
        
        ' The validator is added straight after the text box, so its "*" renders right beside it
        ' in the same cell.
        Dim __ctrl6 As Global.System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator2
        
        parser.AddParsedSubObject(__ctrl6)
        
        ' The Search link works only in the browser through popSecondaryLarge and causes no server
        ' postback of its own.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<a href=""javascript:popSecondaryLarge('/velveRia/myFund/Students/Search.aspx?lookup=Y')"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"    Search</a>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&""))
        
        Dim __ctrl7 As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnFind
        
        parser.AddParsedSubObject(__ctrl7)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</tr>    "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<td>Receipt No</td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&""))
        
        Dim __ctrl8 As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtReceiptNo
        
        parser.AddParsedSubObject(__ctrl8)
        
        Dim __ctrl9 As Global.System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator3
        
        parser.AddParsedSubObject(__ctrl9)
        
        ' This literal holds only line breaks. It separates the receipt validator from the Find
        ' button without adding layout.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&""))
        
        Dim __ctrl10 As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnFindReceipt
        
        parser.AddParsedSubObject(__ctrl10)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</td>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<tr><td colspan=""2""></td></tr>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</table>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&""))
        
        ' The details panel comes after the lookup table, so once shown, the payment details
        ' appear below both lookups.
        Dim __ctrl11 As Global.System.Web.UI.WebControls.Panel = Me.__BuildControlpnlDisplay
        
        parser.AddParsedSubObject(__ctrl11)
        
        ' The two numbers are an offset and length into the string resource. The call depends on
        ' SetStringResourcePointer having run first in FrameworkInitialize.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(76808,283,true))
        
    End Sub
    
    ''' <summary>
    ''' Sets the page-level options and registers the content template. The template is only
    ''' registered here; its controls are created when the master page instantiates it into its
    ''' placeholder.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControlTree(ByVal __ctrl As Global.ASP.myfund_students_reprint_aspx)
        __ctrl.MaintainScrollPositionOnPostBack = true
        ' A master page must be chosen during initialization. Setting it here, inside
        ' FrameworkInitialize, satisfies that.
        __ctrl.MasterPageFile = "~/myFund/iFund.master"
        __ctrl.Title = "Untitled Page"
        ' Applies culture settings before any content is built, so formatting done later in the
        ' request, such as the row numbers, uses that culture.
        Me.InitializeCulture
        ' "mainContent" must match a ContentPlaceHolder ID in the master page. If no placeholder
        ' matches, page setup fails.
        Me.AddContentTemplate("mainContent", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl,Global.System.Web.UI.IParserAccessor)
        
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&""))
        
    End Sub
    
    ''' <summary>
    ''' Order matters here. The base setup runs first, then the string resource pointer, which the
    ''' content template needs for CreateResourceBasedLiteralControl, then the control tree, the
    ''' file dependencies and input validation.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize
        Me.SetStringResourcePointer(Global.ASP.myfund_students_reprint_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(Global.ASP.myfund_students_reprint_aspx.__fileDependencies)
        ' Makes ASP.NET check form, query string and cookie values for markup-like content when
        ' the page code reads them. Suspect values raise an exception at that point.
        Me.Request.ValidateInput
    End Sub
    
    ''' <summary>
    ''' Returns a fixed value for this page type, which ASP.NET uses when checking that posted view
    ''' state belongs to this page.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function GetTypeHashCode() As System.Int32
        Return -358049162
    End Function
    
    ''' <summary>
    ''' Passes the request straight to the base page handler, which runs the full page lifecycle,
    ''' including FrameworkInitialize.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
    
End Class
End Namespace
