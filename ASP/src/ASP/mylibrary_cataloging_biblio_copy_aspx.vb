' Builds the server control tree for the Biblio_Copy page on top of its code-behind class and
' serves the page as an HTTP handler. The first construction fills the shared dependency list, and
' every later instance reuses it. FrameworkInitialize then sets the string resource pointer,
' builds the tree and attaches those dependencies, in that order. __BuildControlTree sets the
' master page and registers two content templates, whose builders run when the master page
' instantiates its placeholders. __BuildControlContent2 creates the form controls through the
' __BuildControl functions and interleaves them with literal HTML. Each builder also stores its
' control in the protected field of the base class, which is how Page_Load and btnSubmit_Click
' reach the inputs.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class mylibrary_cataloging_biblio_copy_aspx
        Inherits myLibrary_Cataloging_Biblio_Copy
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by all instances of the page and set only by the first constructor, so the
        ''' dependency list is built once per application domain.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Passed to SetStringResourcePointer in FrameworkInitialize; resource-based literals read
        ''' their text through that pointer.
        ''' </summary>
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myLibrary/Cataloging/Biblio_Copy.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' An upper bound of 3 gives four slots: the page, the master page and the code
                ' file of each.
                Dim dependencies(3) As String
                dependencies(0) = "~/myLibrary/Cataloging/Biblio_Copy.aspx"
                dependencies(1) = "~/myLibrary/Lib.master"
                dependencies(2) = "~/myLibrary/Lib.master.cs"
                dependencies(3) = "~/myLibrary/Cataloging/Biblio_Copy.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs on every construction rather than only the first, so each request's handler
            ' gets this time-out, counted in seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnBibID() As HiddenField
            Dim hidden As New HiddenField()
            hdnBibID = hidden
            hidden.TemplateControl = Me
            hidden.ID = "hdnBibID"
            Return hidden
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtBarcode() As TextBox
            Dim box As New TextBox()
            txtBarcode = box
            box.TemplateControl = Me
            ' The skin is applied before ID and the other properties, so values set after this
            ' call take precedence over the theme.
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtBarcode"
            Return box
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlchkGenerate() As CheckBox
            Dim check As New CheckBox()
            chkGenerate = check
            check.TemplateControl = Me
            check.ApplyStyleSheetSkin(Me)
            check.ID = "chkGenerate"
            check.Text = "Autogenerate"
            Return check
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtDesc() As TextBox
            Dim box As New TextBox()
            txtDesc = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtDesc"
            ' Fixed pixel width, set after the skin so it overrides any skin width.
            box.Width = New Unit(298.0R, UnitType.Pixel)
            Return box
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnSubmit() As Button
            Dim submit As New Button()
            btnSubmit = submit
            submit.TemplateControl = Me
            submit.ApplyStyleSheetSkin(Me)
            submit.ID = "btnSubmit"
            submit.Text = "Submit"
            submit.CssClass = "button"
            ' Wires Click to btnSubmit_Click in the base class; without this the button still
            ' posts back, but no copy is saved.
            AddHandler submit.Click, AddressOf btnSubmit_Click
            Return submit
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Children render in the order they are added, so the sequence of literals and
            ' controls below is the rendered HTML order.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hidden As HiddenField = __BuildControlhdnBibID()
            parser.AddParsedSubObject(hidden)
            ' Literal text read from the page's string resource by offset and length rather than
            ' from an inline string.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(181169, 729, True))
            Dim barcodeBox As TextBox = __BuildControltxtBarcode()
            parser.AddParsedSubObject(barcodeBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                &nbsp;" & vbCrLf & "                "))
            Dim generateCheck As CheckBox = __BuildControlchkGenerate()
            parser.AddParsedSubObject(generateCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & _
                "        </tr>" & vbCrLf & _
                "        <tr>" & vbCrLf & _
                "            <td>Description:</td>" & vbCrLf & _
                "            <td colspan=""2"">" & vbCrLf & _
                "                "))
            Dim descBox As TextBox = __BuildControltxtDesc()
            parser.AddParsedSubObject(descBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & _
                "        </tr>" & vbCrLf & _
                "        <tr>" & vbCrLf & _
                "            <td colspan=""2"" align=""center"">" & vbCrLf & _
                "                "))
            Dim submit As Button = __BuildControlbtnSubmit()
            parser.AddParsedSubObject(submit)
            ' Cancel is a plain HTML input that calls the client function retToPage, so it never
            ' posts back or raises a server event.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                &nbsp;" & vbCrLf & _
                "                <input id=""btCancel"" type=""button"" value=""Cancel"" class=""button"" onclick=""retToPage();"" />" & vbCrLf & _
                "            </td>" & vbCrLf & _
                "        </tr>" & vbCrLf & _
                "    </table>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As mylibrary_cataloging_biblio_copy_aspx)
            __ctrl.MasterPageFile = "~/myLibrary/Lib.master"
            __ctrl.Title = "Untitled Page"
            ' Culture is initialized before any content template is registered or built.
            Me.InitializeCulture()
            ' The keys must match ContentPlaceHolder IDs in Lib.master; headContent receives only
            ' a line break, and mainContent receives the form.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must come before __BuildControlTree, because the resource-based literal in
            ' __BuildControlContent2 reads through this pointer.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for form, query string and cookie values as they are
            ' later read, for example Request.QueryString("BibID") in Page_Load.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1878071530
        End Function

        <DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
