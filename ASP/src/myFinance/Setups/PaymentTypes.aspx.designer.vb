Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class myFinance_Setups_PaymentTypes

    '''<summary>
    '''hdnID control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected hdnID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''lbTable control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbTable As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblinform control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lblinform As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lbTitle control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbTitle As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtType control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtType As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''btnSave control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected btnSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''grd control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected grd As Global.System.Web.UI.WebControls.GridView
End Class

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfinance_setups_paymenttypes_aspx
        Inherits Global.myFinance_Setups_PaymentTypes
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myFinance/Setups/PaymentTypes.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/myFinance/Setups/PaymentTypes.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.vb"
                dependencies(3) = "~/myFinance/Setups/PaymentTypes.aspx.vb"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim newField As New HiddenField()
            hdnID = newField
            newField.TemplateControl = Me
            newField.ID = "hdnID"
            Return newField
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hidden As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim newLabel As New Label()
            lbTable = newLabel
            newLabel.TemplateControl = Me
            newLabel.ApplyStyleSheetSkin(Me)
            newLabel.ID = "lbTable"
            newLabel.Text = "Other Payment Types Setup"
            Return newLabel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim newLabel As New Label()
            lblinform = newLabel
            newLabel.TemplateControl = Me
            newLabel.ApplyStyleSheetSkin(Me)
            newLabel.ID = "lblinform"
            newLabel.Text = "Columns marked (*) are Required"
            Return newLabel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTitle() As Label
            Dim newLabel As New Label()
            lbTitle = newLabel
            newLabel.TemplateControl = Me
            newLabel.ApplyStyleSheetSkin(Me)
            newLabel.ID = "lbTitle"
            newLabel.Text = "Payment Type:"
            Return newLabel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtType() As TextBox
            Dim newTextBox As New TextBox()
            txtType = newTextBox
            newTextBox.TemplateControl = Me
            newTextBox.ApplyStyleSheetSkin(Me)
            newTextBox.ID = "txtType"
            newTextBox.Width = New Unit(200.0R, UnitType.Pixel)
            Return newTextBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim newValidator As New RequiredFieldValidator()
            RequiredFieldValidator1 = newValidator
            newValidator.TemplateControl = Me
            newValidator.ApplyStyleSheetSkin(Me)
            newValidator.ID = "RequiredFieldValidator1"
            newValidator.ErrorMessage = "RequiredFieldValidator"
            newValidator.ControlToValidate = "txtType"
            newValidator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = newValidator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return newValidator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim newButton As New Button()
            btnSave = newButton
            newButton.TemplateControl = Me
            newButton.ApplyStyleSheetSkin(Me)
            newButton.ID = "btnSave"
            newButton.Text = "Save"
            newButton.CssClass = "button"
            newButton.ValidationGroup = "Validator"
            AddHandler newButton.Click, AddressOf btnSave_Click
            Return newButton
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As BoundField
            Dim newBoundField As New BoundField()
            newBoundField.DataField = "TypeID"
            newBoundField.HeaderText = "ID"
            Return newBoundField
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As BoundField
            Dim newBoundField As New BoundField()
            newBoundField.DataField = "Type"
            newBoundField.HeaderText = "Payment Type"
            Return newBoundField
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As DataBoundLiteralControl
            Dim newLiteral As New DataBoundLiteralControl(3, 2)
            newLiteral.TemplateControl = Me
            newLiteral.SetStaticString(0, vbCrLf & "                <a href=""PaymentTypes.aspx?sID=")
            newLiteral.SetStaticString(1, "&ID=")
            newLiteral.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
            AddHandler newLiteral.DataBinding, AddressOf __DataBind__control7
            Return newLiteral
        End Function

        Public Sub __DataBind__control7(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim boundLiteral As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim dataItemContainer As IDataItemContainer = CType(boundLiteral.BindingContainer, IDataItemContainer)
            boundLiteral.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("SchoolID"), System.Globalization.CultureInfo.CurrentCulture))
            boundLiteral.SetDataBoundString(1, System.Convert.ToString(MyBase.Eval("TypeID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal container As Control)
            Dim boundLiteral As DataBoundLiteralControl = __BuildControl__control7()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(boundLiteral)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As TemplateField
            Dim newTemplateField As New TemplateField()
            newTemplateField.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control6), Nothing)
            Return newTemplateField
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As LinkButton
            Dim newLinkButton As New LinkButton()
            newLinkButton.TemplateControl = Me
            newLinkButton.ApplyStyleSheetSkin(Me)
            newLinkButton.ID = "lbtnDelete"
            newLinkButton.OnClientClick = "return confirm('Sure you want to delete this?')"
            newLinkButton.CommandName = "Delete"
            Dim parser As IParserAccessor = newLinkButton
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return newLinkButton
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = __BuildControl__control10()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As TemplateField
            Dim newTemplateField As New TemplateField()
            newTemplateField.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
            newTemplateField.HeaderText = "Delete"
            Return newTemplateField
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal columns As DataControlFieldCollection)
            Dim idField As BoundField = __BuildControl__control3()
            columns.Add(idField)
            Dim typeField As BoundField = __BuildControl__control4()
            columns.Add(typeField)
            Dim editField As TemplateField = __BuildControl__control5()
            columns.Add(editField)
            Dim deleteField As TemplateField = __BuildControl__control8()
            columns.Add(deleteField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim newGrid As New GridView()
            grd = newGrid
            newGrid.TemplateControl = Me
            newGrid.ApplyStyleSheetSkin(Me)
            newGrid.ID = "grd"
            newGrid.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "TypeID"
            newGrid.DataKeyNames = keyNames
            newGrid.AllowPaging = True
            newGrid.PageSize = 25
            __BuildControl__control2(newGrid.Columns)
            AddHandler newGrid.RowDeleting, AddressOf grd_Delete
            AddHandler newGrid.RowCreated, AddressOf grd_OnRow
            AddHandler newGrid.PageIndexChanging, AddressOf grd_PageIndexChanging
            Return newGrid
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim titleLabel As Label = __BuildControllbTitle()
            parser.AddParsedSubObject(titleLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim typeBox As TextBox = __BuildControltxtType()
            parser.AddParsedSubObject(typeBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim typeValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(typeValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim typesGrid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(typesGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal target As myfinance_setups_paymenttypes_aspx)
            target.MasterPageFile = "~/myFinance/Finance.master"
            target.MaintainScrollPositionOnPostBack = True
            target.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = target
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 453907563
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
