' Offers two member searches, by card number or by last name, and passes both to FindMem.aspx in
' the query string. The typed value always goes in the Card parameter, and By=No or By=Nm marks
' which search it is. The ASP class below serves SearchMem.aspx by building the control tree in
' code and placing it in the headContent and mainContent regions of Lib.master. It also wires each
' button's Click to the matching handler. Its file dependency list is shared and built once.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class myLibrary_Circulation_SearchMem
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Assigned by the builder functions in the ASP class while the control tree is built, which is
    ''' how the handlers reach the posted values.
    ''' </summary>
    Protected txtCardNo As Global.System.Web.UI.WebControls.TextBox
    Protected btnByCard As Global.System.Web.UI.WebControls.Button
    Protected txtLastName As Global.System.Web.UI.WebControls.TextBox
    Protected btnByName As Global.System.Web.UI.WebControls.Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The trimmed card number is appended to the URL as typed; an empty box still redirects with
    ''' an empty Card value.
    ''' </summary>
    Protected Sub btnByCard_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim memberCard As String = txtCardNo.Text.Trim()
        Response.Redirect("FindMem.aspx?Card=" & memberCard & "&By=No")
    End Sub

    ''' <summary>
    ''' The last name travels in the same Card parameter as a card number; only By=Nm tells the two
    ''' searches apart.
    ''' </summary>
    Protected Sub btnByName_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim memberNm As String = txtLastName.Text.Trim()
        Response.Redirect("FindMem.aspx?Card=" & memberNm & "&By=Nm")
    End Sub

    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

End Class

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class mylibrary_circulation_searchmem_aspx
        Inherits myLibrary_Circulation_SearchMem
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by all instances; __initialized makes only the first instance build the
        ''' dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myLibrary/Circulation/SearchMem.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/myLibrary/Circulation/SearchMem.aspx"
                dependencies(1) = "~/myLibrary/Lib.master"
                dependencies(2) = "~/myLibrary/Lib.master.cs"
                dependencies(3) = "~/myLibrary/Circulation/SearchMem.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtCardNo() As TextBox
            Dim txt As New TextBox()
            txtCardNo = txt
            txt.TemplateControl = Me
            txt.ApplyStyleSheetSkin(Me)
            txt.ID = "txtCardNo"
            Return txt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnByCard() As Button
            Dim btn As New Button()
            btnByCard = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnByCard"
            btn.Text = "Search"
            AddHandler btn.Click, AddressOf Me.btnByCard_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtLastName() As TextBox
            Dim txt As New TextBox()
            txtLastName = txt
            txt.TemplateControl = Me
            txt.ApplyStyleSheetSkin(Me)
            txt.ID = "txtLastName"
            txt.Width = New Unit(304.0, UnitType.Pixel)
            Return txt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnByName() As Button
            Dim btn As New Button()
            btnByName = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnByName"
            btn.Text = "Search"
            AddHandler btn.Click, AddressOf Me.btnByName_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""libTable"">" & vbCrLf & "      <tr>" & vbCrLf & "        <th valign=""top"" align=""left"">" & vbCrLf & "          Search Member By Card Number:    </th>" & vbCrLf & "      </tr>" & vbCrLf & "      <tr>" & vbCrLf & "        <td class=""libTable"">" & vbCrLf & "          Card Number: " & vbCrLf & "            "))
            Dim cardText As TextBox = __BuildControltxtCardNo()
            parser.AddParsedSubObject(cardText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim cardButton As Button = __BuildControlbtnByCard()
            parser.AddParsedSubObject(cardButton)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(122477, 288, True))
            Dim nameText As TextBox = __BuildControltxtLastName()
            parser.AddParsedSubObject(nameText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim nameButton As Button = __BuildControlbtnByName()
            parser.AddParsedSubObject(nameButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "      </tr>" & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As mylibrary_circulation_searchmem_aspx)
            __ctrl.MasterPageFile = "~/myLibrary/Lib.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1479672309
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
