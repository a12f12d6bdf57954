' Builds the member print page: a head with an empty title, five labels (title, date, member, card
' number, classification) placed between static table markup, and a form holding a grid of
' checked-out items. Each builder stores its new control in the matching inherited field, so code
' in the base class can reach the labels and grid through those fields. FrameworkInitialize drives
' the whole build on every request, and the grid's seven bound columns expect a data source that
' exposes each named field. The file dependency list is built once and then shared by every
' instance of the page.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mylibrary_circulation_memprint_aspx
        Inherits myLibrary_Circulation_MemPrint
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Set by the first construction in the application domain, so the shared dependency list
        ''' below is built only once and then reused by later instances.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped dependency list for the page and its code file; each instance adds
        ''' this same object to its own dependencies in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/myLibrary/Circulation/MemPrint.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies(1) As String
                dependencies(0) = "~/myLibrary/Circulation/MemPrint.aspx"
                dependencies(1) = "~/myLibrary/Circulation/MemPrint.aspx.cs"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds and applies to the current request, so it is
            ' set on every construction rather than only the first.
            Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlTitle
            Dim ctrl As New HtmlTitle()
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            ' The title is added as a parsed child of the head, so it renders inside the head
            ' element.
            Dim ctrl As New HtmlHead("head")
            Head1 = ctrl
            ctrl.ID = "Head1"
            Dim pageTitle As HtmlTitle = __BuildControl__control2()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(pageTitle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblTitle() As Label
            Dim ctrl As New Label()
            lblTitle = ctrl
            ' The skin from the page's style sheet theme is applied before the ID and any other
            ' property, so values set later in these builders override the skin.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblTitle"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblDate() As Label
            Dim ctrl As New Label()
            lblDate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblDate"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblMember() As Label
            Dim ctrl As New Label()
            lblMember = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblMember"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblCardNo() As Label
            Dim ctrl As New Label()
            lblCardNo = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblCardNo"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblClass() As Label
            Dim ctrl As New Label()
            lblClass = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblClass"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As BoundField
            Dim field As New BoundField()
            field.DataField = "Checkout"
            field.HeaderText = "Checked Out"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As BoundField
            Dim field As New BoundField()
            field.DataField = "Material"
            field.HeaderText = "Material"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As BoundField
            Dim field As New BoundField()
            field.DataField = "Title"
            field.HeaderText = "Title"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As BoundField
            Dim field As New BoundField()
            field.DataField = "BarcodeNm"
            field.HeaderText = "Barcode"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As BoundField
            Dim field As New BoundField()
            field.DataField = "Author"
            field.HeaderText = "Author"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As BoundField
            Dim field As New BoundField()
            field.DataField = "DueDate"
            field.HeaderText = "Due Back"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As BoundField
            Dim field As New BoundField()
            field.DataField = "DaysLate"
            field.HeaderText = "Days Late"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(ByVal __ctrl As DataControlFieldCollection)
            ' Columns render left to right in the order they are added here: Checked Out,
            ' Material, Title, Barcode, Author, Due Back, Days Late.
            Dim checkoutField As BoundField = __BuildControl__control4()
            __ctrl.Add(checkoutField)
            Dim materialField As BoundField = __BuildControl__control5()
            __ctrl.Add(materialField)
            Dim titleField As BoundField = __BuildControl__control6()
            __ctrl.Add(titleField)
            Dim barcodeField As BoundField = __BuildControl__control7()
            __ctrl.Add(barcodeField)
            Dim authorField As BoundField = __BuildControl__control8()
            __ctrl.Add(authorField)
            Dim dueDateField As BoundField = __BuildControl__control9()
            __ctrl.Add(dueDateField)
            Dim daysLateField As BoundField = __BuildControl__control10()
            __ctrl.Add(daysLateField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrdCheckoutList() As GridView
            Dim ctrl As New GridView()
            grdCheckoutList = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdCheckoutList"
            ' With automatic columns turned off, only the seven bound fields appear; each
            ' DataField must exist in the bound data, or binding raises an error.
            ctrl.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "BarcodeNm"
            ' Each row's DataKeys entry holds its BarcodeNm value, so the data source needs that
            ' field for the keys as well as for the Barcode column.
            ctrl.DataKeyNames = keyNames
            ctrl.GridLines = GridLines.Both
            __BuildControl__control3(ctrl.Columns)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim ctrl As New HtmlForm()
            form1 = ctrl
            ctrl.ID = "form1"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim grid As GridView = __BuildControlgrdCheckoutList()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As mylibrary_circulation_memprint_aspx)
            InitializeCulture()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"" >" & vbCrLf))
            Dim head As HtmlHead = __BuildControlHead1()
            parser.AddParsedSubObject(head)
            ' Static markup between the head and the title label is written from the page's string
            ' resource; the two arguments are its offset and length in that resource.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(121773, 261, True))
            Dim titleLabel As Label = __BuildControllblTitle()
            parser.AddParsedSubObject(titleLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(122034, 443, True))
            Dim dateLabel As Label = __BuildControllblDate()
            parser.AddParsedSubObject(dateLabel)
            ' Each literal closes the cell of the label before it and opens the cell for the next
            ' label, so the labels must be added in exactly this order.
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "  </tr>" & vbCrLf & "  <tr>" & vbCrLf & "    <td class=""noborder"" valign=""top"" nowrap=""nowrap"">Member:</td>" & vbCrLf & "    <td class=""noborder"" valign=""top"">" & vbCrLf & "        "))
            Dim memberLabel As Label = __BuildControllblMember()
            parser.AddParsedSubObject(memberLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "  </tr>" & vbCrLf & "  <tr>" & vbCrLf & "    <td class=""noborder"" valign=""top"" nowrap>Card Number:</td>" & vbCrLf & "    <td class=""noborder"" valign=""top"">"))
            Dim cardNoLabel As Label = __BuildControllblCardNo()
            parser.AddParsedSubObject(cardNoLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "  </tr>" & vbCrLf & "  <tr>" & vbCrLf & "    <td class=""noborder"" valign=""top"" nowrap>Classification:</td>" & vbCrLf & "    <td class=""noborder"" valign=""top"">"))
            Dim classLabel As Label = __BuildControllblClass()
            parser.AddParsedSubObject(classLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "  </tr>" & vbCrLf & "</table>" & vbCrLf & "<br />" & vbCrLf))
            ' The form comes after the closed table, so only the grid sits inside the form
            ' element.
            Dim pageForm As HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(pageForm)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>"))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The string resource pointer is set before the tree is built, because the
            ' resource-based literals read from it while they are being created.
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so form, query string and cookie values are checked
            ' when they are first read later in the request.
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -84632974
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Adds nothing to the base handling; the request runs the normal page life cycle.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
