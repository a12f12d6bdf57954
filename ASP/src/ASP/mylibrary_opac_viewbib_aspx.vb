' Builds the control tree for the view-title page, whose head and main templates add only a line
' break to the master page placeholders. The constructor records the page path and, on the first
' construction only, builds the wrapped dependency list. FrameworkInitialize then builds the tree,
' registers those dependencies and enables request validation. The page adds no controls of its
' own.
Imports System.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mylibrary_opac_viewbib_aspx
        Inherits myLibrary_Opac_ViewBib

        Private Shared initialized As Boolean
        Private Shared stringResource As Object
        Private Shared fileDependencies As Object

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/myLibrary/Opac/ViewBib.aspx"
            ' initialized is Shared within this class, so only the first instance in an
            ' application domain builds the dependency list.
            If Not initialized Then
                stringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/myLibrary/Opac/ViewBib.aspx"
                dependencies(1) = "~/myLibrary/Opac/opa.master"
                dependencies(2) = "~/myLibrary/Opac/opa.master.vb"
                dependencies(3) = "~/myLibrary/Opac/ViewBib.aspx.vb"
                fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' Set on every construction; the value is in seconds.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Private Sub BuildHeadContent(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        Private Sub BuildMainContent(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        Private Sub BuildControlTree(ByVal ctrl As mylibrary_opac_viewbib_aspx)
            ctrl.MasterPageFile = "~/myLibrary/Opac/opa.master"
            ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            Me.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildHeadContent)))
            Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildMainContent)))
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
            Me.AddWrappedFileDependencies(fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return 1654561052
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
