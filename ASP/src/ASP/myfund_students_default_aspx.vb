' Builds a menu page that takes its first block of markup from the page's string resource and then
' adds a list of links to the Pay, Reprint, Reverse and Search pages. FrameworkInitialize calls
' BuildControlTree, which sets the master page and registers BuildHeadContent and BuildMainContent
' as the headContent and mainContent templates. The shared fields hold a dependency list built
' once, by the first instance.
Option Strict On
Option Explicit On

Imports System.Web.UI

Namespace ASP
Public Class myfund_students_default_aspx
    Inherits Global.myFund_Students_Default

    Private Shared initialized As Boolean
    Private Shared stringResource As Object
    Private Shared fileDependencies As Object

    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/myFund/Students/Default.aspx"
        If Not initialized Then
            stringResource = Nothing
            Dim dependencies(3) As String
            dependencies(0) = "~/myFund/Students/Default.aspx"
            dependencies(1) = "~/myFund/iFund.master"
            dependencies(2) = "~/myFund/iFund.master.cs"
            dependencies(3) = "~/myFund/Students/Default.aspx.cs"
            fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            initialized = True
        End If
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    Private Sub BuildHeadContent(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    Private Sub BuildMainContent(ByVal container As Control)
        Dim parser As IParserAccessor = container
        ' Adds a literal whose text is read from the string resource set in FrameworkInitialize,
        ' using the offset and length passed here.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(77374, 1812, True))
        ' Each link uses an absolute path that includes the application's virtual directory and
        ' points to a page in the same folder as this one.
        parser.AddParsedSubObject(New LiteralControl("<ul class=""actions"">" &
            vbCrLf & "    <li><a href=""/velveRia/myFund/Students/Pay.aspx"">Pay</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myFund/Students/Reprint.aspx"">Reprint</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myFund/Students/Reverse.aspx"">Reverse</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myFund/Students/Search.aspx"">Search</a></li>" &
            vbCrLf & "</ul>"))
    End Sub

    Private Sub BuildControlTree(ByVal page As myfund_students_default_aspx)
        page.MasterPageFile = "~/myFund/iFund.master"
        page.Title = "Untitled Page"
        Me.InitializeCulture()
        ' Placeholder names must match ContentPlaceHolder IDs in iFund.master.
        MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(AddressOf BuildHeadContent))
        MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(AddressOf BuildMainContent))
        Dim parser As IParserAccessor = page
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(stringResource, 0)
        BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' Fixed per page type and used by the page framework when checking view state.
    ''' </summary>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1654561052
    End Function

    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
