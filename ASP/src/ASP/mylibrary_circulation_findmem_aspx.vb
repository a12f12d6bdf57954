' Builds the member search results page that runs inside the Lib.master layout, registering two
' content templates instead of a full HTML tree. One template adds only a line break. The other
' adds a grid with a card-number column bound to MemberID and a template column whose data-bound
' literal renders each member's name as a link to ViewMem.aspx carrying that ID.
' FrameworkInitialize drives the build: it sets the string resource pointer, builds the tree
' (which sets the master page and registers the templates), then adds file dependencies and
' request validation. The template builders run later, when the master instantiates them into its
' placeholders.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mylibrary_circulation_findmem_aspx
        Inherits Global.myLibrary_Circulation_FindMem
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' These three fields are shared by every instance of the page type, and the constructor
        ''' fills the other two only while this flag is False.
        ''' </summary>
        Private Shared initialized As Boolean
        Private Shared stringResource As Object
        Private Shared fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myLibrary/Circulation/FindMem.aspx"
            If Not initialized Then
                stringResource = Nothing
                ' An upper bound of 3 gives four slots, all filled, so the master page and its
                ' code file are tracked alongside this page's own files.
                Dim dependencies(3) As String
                dependencies(0) = "~/myLibrary/Circulation/FindMem.aspx"
                dependencies(1) = "~/myLibrary/Lib.master"
                dependencies(2) = "~/myLibrary/Lib.master.cs"
                dependencies(3) = "~/myLibrary/Circulation/FindMem.aspx.cs"
                fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' This runs on every construction, outside the initialized check, so each new instance
            ' sets the timeout again.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Runs when the master instantiates the headContent template; it adds only a line break,
        ''' so this page puts no controls in the head placeholder.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub BuildHeadContent(ByVal container As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildCardNumberField() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "MemberID"
            field.HeaderText = "Card Number"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildMemberLink() As System.Web.UI.DataBoundLiteralControl
            ' Five static strings and four bound strings render alternately: static 0, bound 0,
            ' static 1, and so on to static 4. With MemberID 17, LastName X, FirstName Y and
            ' OtherName Z, the output is an anchor to ViewMem.aspx?MemID=17 whose text is "X,  Y
            ' Z".
            Dim literal As New System.Web.UI.DataBoundLiteralControl(5, 4)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    <a href=""ViewMem.aspx?MemID=")
            literal.SetStaticString(1, """>" & vbCrLf & "                        ")
            literal.SetStaticString(2, ",  ")
            literal.SetStaticString(3, "  ")
            literal.SetStaticString(4, vbCrLf & "                    </a>" & vbCrLf & "                ")
            ' The four bound strings stay unset until this handler runs during the row's
            ' DataBinding.
            AddHandler literal.DataBinding, AddressOf DataBindMemberLink
            Return literal
        End Function

        Public Sub DataBindMemberLink(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            ' The cast requires BindingContainer to be the grid row the template was instantiated
            ' in, whose DataItem is that row's record.
            Dim container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
            ' Index 0 fills the gap after static string 0, which is the MemID query value.
            ' Convert.ToString turns a null or DBNull field into an empty string.
            target.SetDataBoundString(0, System.Convert.ToString(System.Web.UI.DataBinder.Eval(container.DataItem, "MemberID"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(System.Web.UI.DataBinder.Eval(container.DataItem, "LastName"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, System.Convert.ToString(System.Web.UI.DataBinder.Eval(container.DataItem, "FirstName"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, System.Convert.ToString(System.Web.UI.DataBinder.Eval(container.DataItem, "OtherName"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildMemberNameItemTemplate(ByVal container As System.Web.UI.Control)
            Dim memberLink As System.Web.UI.DataBoundLiteralControl = BuildMemberLink()
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(memberLink)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildMemberNameField() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            ' The extraction callback is Nothing, so this column reads no values back for two-way
            ' binding.
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(AddressOf BuildMemberNameItemTemplate, Nothing)
            field.HeaderText = "Member Name"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildMemberListColumns(ByVal columns As System.Web.UI.WebControls.DataControlFieldCollection)
            ' Columns render in the order they are added: card number first, then the name link.
            Dim cardNumberField As System.Web.UI.WebControls.BoundField = BuildCardNumberField()
            columns.Add(cardNumberField)
            Dim memberNameField As System.Web.UI.WebControls.TemplateField = BuildMemberNameField()
            columns.Add(memberNameField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildControlMemberList() As System.Web.UI.WebControls.GridView
            Dim ctrl As New System.Web.UI.WebControls.GridView()
            MemberList = ctrl
            ctrl.TemplateControl = Me
            ctrl.SkinID = "gvlibData"
            ' Skin values from gvlibData are applied before the explicit settings below, so
            ' AutoGenerateColumns and CellPadding here override the skin.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MemberList"
            ctrl.AutoGenerateColumns = False
            ctrl.CellPadding = 4
            Dim keyNames(0) As String
            keyNames(0) = "MemberID"
            ' Each row's DataKeys entry comes from MemberID, so the bound data must carry that
            ' column, which also feeds the card-number field and the link.
            ctrl.DataKeyNames = keyNames
            BuildMemberListColumns(ctrl.Columns)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the mainContent template: a br, the MemberList grid, and a line break. The grid
        ''' shows no rows until DataBind is called on it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub BuildMainContent(ByVal container As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <br />" & vbCrLf & "    "))
            Dim memberGrid As System.Web.UI.WebControls.GridView = BuildControlMemberList()
            parser.AddParsedSubObject(memberGrid)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal pageControl As mylibrary_circulation_findmem_aspx)
            ' With a master page set, the rendered document comes from Lib.master, and this page
            ' contributes only through the templates registered below.
            pageControl.MasterPageFile = "~/myLibrary/Lib.master"
            pageControl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The keys must match the master's placeholder IDs, because the master looks up
            ' ContentTemplates("headContent") and ("mainContent") and instantiates these builders
            ' inside those placeholders.
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(AddressOf BuildHeadContent))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(AddressOf BuildMainContent))
            Dim parser As System.Web.UI.IParserAccessor = pageControl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' This must precede BuildControlTree so that any resource-based literal reads a set
            ' pointer.
            MyBase.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -945848708
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
