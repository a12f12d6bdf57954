' Builds the page at the AutoMain path. The constructor records the page's virtual path and, once
' per application domain, the files it depends on. FrameworkInitialize then attaches the page to
' the iRecord master page and fills the master's mainContent placeholder with a single block of
' literal markup taken from the string resource. The page creates no server controls of its own,
' so its behaviour comes from the base class and the master.
Option Strict On
Option Explicit On

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class myrecords_classes_automain_aspx
    Inherits Global.myRecords_Classes_AutoMain

    ''' <summary>
    ''' Every instance of the page shares this flag, so only the first object constructed builds the
    ''' dependency list below, and later instances skip that block.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        AppRelativeVirtualPath = "~/myRecords/Classes/AutoMain.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            Dim dependencies(3) As String
            dependencies(0) = "~/myRecords/Classes/AutoMain.aspx"
            dependencies(1) = "~/myRecords/iRecord.master"
            dependencies(2) = "~/myRecords/iRecord.master.vb"
            dependencies(3) = "~/myRecords/Classes/AutoMain.aspx.vb"
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal container As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = container
        ' The whole content of the region is one literal taken from the page's string resource,
        ' not a set of controls.
        parser.AddParsedSubObject(CreateResourceBasedLiteralControl(142229, 1249, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal page As myrecords_classes_automain_aspx)
        page.MasterPageFile = "~/myRecords/iRecord.master"
        page.Title = "Untitled Page"
        Me.InitializeCulture()
        ' The delegate waits until the master's mainContent placeholder creates the template, and
        ' the placeholder passes itself in as the container.
        AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Dim parser As System.Web.UI.IParserAccessor = page
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1005266328
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
