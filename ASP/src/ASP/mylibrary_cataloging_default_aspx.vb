' Builds the control tree for the cataloging start page, a static menu page over an empty
' code-behind class. It follows the same sequence as the Biblio_Copy page class. The first
' constructor stores the shared dependency list, FrameworkInitialize sets the string resource
' pointer before building the tree, and __BuildControlTree registers the head and main content
' templates for Lib.master. Its main content holds no server controls, only a resource literal and
' a list of links. There are therefore no event handlers or field bindings, and postbacks change
' nothing.
Imports System.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class mylibrary_cataloging_default_aspx
        Inherits myLibrary_Cataloging_Default
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across instances; only the first constructor fills the dependency list, and later
        ''' pages reuse it.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myLibrary/Cataloging/Default.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/myLibrary/Cataloging/Default.aspx"
                dependencies(1) = "~/myLibrary/Lib.master"
                dependencies(2) = "~/myLibrary/Lib.master.cs"
                dependencies(3) = "~/myLibrary/Cataloging/Default.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Set on every construction, not only the first, so each request gets this time-out in
            ' seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Text is taken from the string resource by offset and length, so the menu heading's
            ' content is not in this file.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(179943, 1226, True))
            ' Links are fixed root-relative paths under /velveRia rather than being resolved from
            ' the application path, so they point there wherever the site is hosted.
            parser.AddParsedSubObject(New LiteralControl("<ul class=""actions"">" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Cataloging/Biblio_Add.aspx"">Biblio Add</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Cataloging/copSearch.aspx"">Cop Search</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Cataloging/SearchBib.aspx"">Search Bib</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Cataloging/ViewBib.aspx"">View Bib</a></li>" &
                vbCrLf & "</ul>"))
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As mylibrary_cataloging_default_aspx)
            __ctrl.MasterPageFile = "~/myLibrary/Lib.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must precede __BuildControlTree, because the resource-based literal in the main
            ' content reads through this pointer.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Request values are validated as they are read later in the request.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1654561052
        End Function

        <DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
