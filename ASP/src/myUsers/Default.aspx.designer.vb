Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class myUsers_Default

    '''<summary>
    '''hdnPrevPage control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected hdnPrevPage As Global.System.Web.UI.WebControls.HiddenField
End Class

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myusers_default_aspx
        Inherits myUsers_Default
        Implements System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myUsers/Default.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/myUsers/Default.aspx"
                dependencies(1) = "~/myUsers/mUser.master"
                dependencies(2) = "~/myUsers/mUser.master.vb"
                dependencies(3) = "~/myUsers/Default.aspx.vb"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnPrevPage() As HiddenField
            Dim ctrl As New HiddenField()
            hdnPrevPage = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnPrevPage"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim prevPage As HiddenField = __BuildControlhdnPrevPage()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(prevPage)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
        End Sub

        Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(0).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 186276, 1009, True)
            __w.Write(System.Web.HttpUtility.HtmlAttributeEncode(__PrevPageHref(hdnPrevPage.Value)))
            __w.Write(""">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "            <img src=""../Images/header/icon-48-green.png"" " & vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "            alt=""Back""  />" & vbTab & vbTab & vbTab & vbTab & vbTab & vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "            <span>Back</span></a>" & vbCrLf & vbTab & vbTab & vbTab & "            </div>" & vbCrLf & vbTab & vbTab & "            </div>" & vbCrLf & vbTab & vbTab & "        </div>" & vbCrLf & vbTab & vbTab & "    </td>" & vbCrLf & vbTab & vbTab & "</tr>" & vbCrLf & "    </table>" & vbCrLf)
        End Sub

        Private Shared Function __PrevPageHref(ByVal value As String) As String
            Dim target As Uri = Nothing
            If Uri.TryCreate(value, UriKind.Absolute, target) AndAlso
               (target.Scheme = Uri.UriSchemeHttp OrElse target.Scheme = Uri.UriSchemeHttps) Then
                Return value
            End If
            Return String.Empty
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myusers_default_aspx)
            __ctrl.MasterPageFile = "~/myUsers/mUser.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 701295782
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
