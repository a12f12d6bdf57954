' Serves ~/myHead/Default.aspx as a content page of iHead.master, built on myHead_Default. The
' constructor fills the shared fields once per application domain. FrameworkInitialize then sets
' the string resource, builds the control tree and attaches the file dependencies, in that order.
' The only page content is one template for the "mainContent" placeholder: a slice of the resource
' text followed by a short list of three navigation links.
Option Strict On
Option Explicit On

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myhead_default_aspx
        Inherits Global.myHead_Default
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance. The first constructor sets this flag after filling the two
        ''' fields below, and later requests skip the block.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myHead/Default.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' An upper bound of 3 gives four slots, one for each path assigned below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myHead/Default.aspx"
                dependencies(1) = "~/myHead/iHead.master"
                dependencies(2) = "~/myHead/iHead.master.cs"
                dependencies(3) = "~/myHead/Default.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' The value is in seconds and is set on every new instance, because it sits outside
            ' the first-instance block.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
            Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
            ' The arguments are an offset and a length into the string resource that
            ' FrameworkInitialize hands to the base class before this template can run.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(85033, 846, True))
            ' The link targets are site-rooted paths written as plain text with no ~ resolution,
            ' so they point at the right pages only while the application keeps that folder name.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<ul class=""actions"">" &
                vbCrLf & "    <li><a href=""/velveRia/myHead/Financial.aspx"">Financial</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myHead/Records.aspx"">Records</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myHead/Search.aspx"">Search</a></li>" &
                vbCrLf & "</ul>"))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myhead_default_aspx)
            __ctrl.MasterPageFile = "~/myHead/iHead.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' "mainContent" must match a ContentPlaceHolder ID in iHead.master. The template runs
            ' only when the master instantiates it.
            MyBase.AddContentTemplate("mainContent", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' This must come before __BuildControlTree so that the resource-based literal has text
            ' to slice.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed number that identifies this page type. ASP.NET mixes it into view
            ' state checks, so changing it affects view state posted back to this page.
            Return -1005266328
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
