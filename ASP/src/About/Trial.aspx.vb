' Serves a page whose visible body comes from a string resource, because the code-behind Page_Load
' does nothing. On construction, the nested class wraps four dependency paths into shared state;
' it does so only while __initialized is unset. FrameworkInitialize runs base initialization
' first. It then sets the string resource pointer, builds the tree, registers the dependencies and
' requests input validation, in that order. Building the tree picks the gen.master master page and
' a title, then fills the headContent and mainContent placeholders through content templates.
Imports VelveRia.Classes.Utilities
Imports System.Web.UI

Public Class About_Trial
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class about_trial_aspx
        Inherits About_Trial

        ''' <summary>
        ''' Guards the one-time setup in the constructor; once True, every later instance shares the
        ''' already wrapped dependencies.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/About/Trial.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' With an upper bound of 3, this array holds four path strings.
                Dim dependencies(3) As String
                dependencies(0) = "~/About/Trial.aspx"
                dependencies(1) = "~/About/gen.master"
                dependencies(2) = "~/About/gen.master.cs"
                dependencies(3) = "~/About/Trial.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' This timeout is in seconds and is reapplied by each new instance.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The head placeholder gets only a line break.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The main placeholder's content is a literal taken from the page's string resource by
            ' position and length, with an ASCII-only flag.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(183066, 1167, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As about_trial_aspx)
            ' The master page has to be known before AddContentTemplate is called, since the
            ' templates fill that master's placeholders.
            __ctrl.MasterPageFile = "~/About/gen.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' These are whitespace literals for the markup outside the content blocks.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Pointing at the string resource before the tree is built lets the resource-based
            ' literal resolve when its template runs.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Request input is marked for validation on access.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' This constant matches the one returned by the SubOver page class.
            Return 1654561052
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
