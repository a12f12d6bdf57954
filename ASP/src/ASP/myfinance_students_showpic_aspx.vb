' Builds a fixed page whose markup is an XHTML document with a head titled "Untitled Page" and a
' form holding only an empty div. The constructor fills the shared file dependencies once per
' type. FrameworkInitialize then points at the string resource, builds the control tree through
' the nested builder functions, registers the dependencies and turns on request validation. The
' builders nest from the inside out: the title goes into the head, and the head and form go into
' the page between literal markup.
Option Strict On
Option Explicit On

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class myfinance_students_showpic_aspx
        Inherits Global.myFinance_Students_showPic
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance and set only by the first one constructed, so the dependency
        ''' lookup runs once per page type.
        ''' </summary>
        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myFinance/Students/showPic.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' The bound is the upper index, so this array has two slots, 0 and 1.
                Dim dependencies(1) As String
                dependencies(0) = "~/myFinance/Students/showPic.aspx"
                dependencies(1) = "~/myFinance/Students/showPic.aspx.vb"
                ' An edit to either listed file invalidates this page type, so the next request
                ' rebuilds it.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' The value is in seconds, so it is close to a year and long requests are in effect
            ' never stopped. ASP.NET applies it only when debug compilation is off.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As System.Web.UI.HtmlControls.HtmlTitle
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTitle = New System.Web.UI.HtmlControls.HtmlTitle()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Untitled Page"))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control2() As System.Web.UI.HtmlControls.HtmlHead
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlHead = New System.Web.UI.HtmlControls.HtmlHead("head")
            Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTitle = Me.__BuildControl__control3()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlForm = New System.Web.UI.HtmlControls.HtmlForm()
            ' The form is stored in the page field before its ID is set, so page code can reach it
            ' through form1.
            Me.form1 = __ctrl
            __ctrl.ID = "form1"
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div>" & vbCrLf & "    " & vbCrLf & "    </div>" & vbCrLf & "    "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As myfinance_students_showpic_aspx)
            ' The culture is set before any content is added to the tree.
            Me.InitializeCulture()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            ' The order of these calls is the render order: doctype and opening html, head,
            ' opening body, form, then the closing tags.
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlHead = Me.__BuildControl__control2()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlForm = Me.__BuildControlform1()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' This must run before the tree is built, since literals may read from the resource.
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Posted values that look like markup raise HttpRequestValidationException when they
            ' are read.
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            ' ASP.NET uses this fixed value to check that posted view state belongs to this page
            ' type.
            Return 783430533
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
