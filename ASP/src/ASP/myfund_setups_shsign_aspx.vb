' Builds the fixed markup for the shSign page around the inherited code-behind class. The markup
' is a doctype and html opening literal, a head holding an "Untitled Page" title, and a body whose
' form1 holds only an empty div. The constructor records the page's virtual path. On the first
' construction only, it also stores the page file and its code-behind as file dependencies in
' shared fields that every later instance reuses. FrameworkInitialize then runs base setup, builds
' the control tree in document order, attaches those dependencies and validates request input.
' Implementing IRequiresSessionState makes session state available to the page.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfund_setups_shsign_aspx
        Inherits Global.myFund_Setups_shSign
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Set once the shared resource and dependency fields are filled, so later constructions
        ''' skip that work.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/myFund/Setups/shSign.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' New String(1) makes a two-slot array, indices 0 and 1, for the page file and its
                ' code-behind.
                Dim dependencies As String() = New String(1) {}
                dependencies(0) = "~/myFund/Setups/shSign.aspx"
                dependencies(1) = "~/myFund/Setups/shSign.aspx.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs on every construction, outside the first-time block, so each instance sets this
            ' timeout.
            Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim title As New HtmlTitle()
            Dim parser As IParserAccessor = title
            parser.AddParsedSubObject(New LiteralControl("Untitled Page"))
            Return title
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim title As HtmlTitle = __BuildControl__control3()
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(title)
            Return head
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim form As New HtmlForm()
            ' The form1 field is assigned before the form is returned, so the inherited class can
            ' reach the form.
            form1 = form
            form.ID = "form1"
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div>" & vbCrLf & "    " & vbCrLf & "    </div>" & vbCrLf & "    "))
            Return form
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myfund_setups_shsign_aspx)
            InitializeCulture()
            Dim parser As IParserAccessor = __ctrl
            ' Children are added in the order they render: this opening literal, then the head,
            ' then the body literal, the form and the closing literal.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            Dim head As HtmlHead = __BuildControl__control2()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            Dim form As HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 783430533
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
