Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Partial Public Class myUsers_mUser

    '''<summary>
    '''Head1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected Head1 As Global.System.Web.UI.HtmlControls.HtmlHead

    '''<summary>
    '''phdCurrentTime control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected phdCurrentTime As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''lblUser control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lblUser As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''headContent control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected headContent As Global.System.Web.UI.WebControls.ContentPlaceHolder

    '''<summary>
    '''mainContent control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected mainContent As Global.System.Web.UI.WebControls.ContentPlaceHolder

    '''<summary>
    '''form1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected form1 As Global.System.Web.UI.HtmlControls.HtmlForm
End Class

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myusers_muser_master
        Inherits myUsers_mUser

        Private __Template_headContent As ITemplate
        Private __Template_mainContent As ITemplate
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/myUsers/mUser.master"
            If Not __initialized Then
                __stringResource = Nothing
                __initialized = True
            End If
            ContentPlaceHolders.Add("headcontent")
            ContentPlaceHolders.Add("maincontent")
        End Sub

        <TemplateContainer(GetType(MasterPage))>
        <TemplateInstanceAttribute(TemplateInstance.[Single])>
        Public Overridable Property Template_headContent() As ITemplate
            Get
                Return __Template_headContent
            End Get
            Set(ByVal value As ITemplate)
                __Template_headContent = value
            End Set
        End Property

        <TemplateContainer(GetType(MasterPage))>
        <TemplateInstanceAttribute(TemplateInstance.[Single])>
        Public Overridable Property Template_mainContent() As ITemplate
            Get
                Return __Template_mainContent
            End Get
            Set(ByVal value As ITemplate)
                __Template_mainContent = value
            End Set
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlTitle
            Dim pageTitle As New HtmlTitle()
            Dim parser As IParserAccessor = pageTitle
            parser.AddParsedSubObject(New LiteralControl("Untitled Page"))
            Return pageTitle
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../App_Themes/system.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../App_Themes/cpanel.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim head As New HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            Dim pageTitle As HtmlTitle = __BuildControl__control2()
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(pageTitle)
            Dim systemCss As HtmlLink = __BuildControl__control3()
            parser.AddParsedSubObject(systemCss)
            Dim cpanelCss As HtmlLink = __BuildControl__control4()
            parser.AddParsedSubObject(cpanelCss)
            Return head
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlphdCurrentTime() As PlaceHolder
            Dim ctrl As New PlaceHolder()
            phdCurrentTime = ctrl
            ctrl.ID = "phdCurrentTime"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblUser() As Label
            Dim ctrl As New Label()
            lblUser = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "lblUser"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlheadContent() As ContentPlaceHolder
            Dim ctrl As New ContentPlaceHolder()
            headContent = ctrl
            ctrl.ID = "headContent"
            If ContentTemplates IsNot Nothing Then
                __Template_headContent = CType(ContentTemplates("headContent"), ITemplate)
            End If
            If __Template_headContent IsNot Nothing Then
                __Template_headContent.InstantiateIn(ctrl)
            Else
                Dim parser As IParserAccessor = ctrl
                parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            End If
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlmainContent() As ContentPlaceHolder
            Dim ctrl As New ContentPlaceHolder()
            mainContent = ctrl
            ctrl.ID = "mainContent"
            If ContentTemplates IsNot Nothing Then
                __Template_mainContent = CType(ContentTemplates("mainContent"), ITemplate)
            End If
            If __Template_mainContent IsNot Nothing Then
                __Template_mainContent.InstantiateIn(ctrl)
            Else
                Dim parser As IParserAccessor = ctrl
                parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            End If
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim mainForm As New HtmlForm()
            form1 = mainForm
            mainForm.ID = "form1"
            Dim parser As IParserAccessor = mainForm
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & vbTab & vbTab & "<div id=""leftcolumn"">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & "<div class=""module_menu"">" & vbCrLf & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "            "))
            Dim currentTime As PlaceHolder = __BuildControlphdCurrentTime()
            parser.AddParsedSubObject(currentTime)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(187285, 885, True))
            parser.AddParsedSubObject(New LiteralControl("<ul class=""menu"">" &
                vbCrLf & "    <li><a href=""/velveRia/myUsers/Default.aspx"">Home</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myUsers/ChPassword.aspx"">Ch Password</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myUsers/Prefer.aspx"">Prefer</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myUsers/ChPassword.aspx"">Change Password</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/iUserLog/iUsers/logOut.aspx"">Log Out</a></li>" &
                vbCrLf & "</ul>"))
            Dim userLabel As Label = __BuildControllblUser()
            parser.AddParsedSubObject(userLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(188170, 1124, True))
            Dim headHolder As ContentPlaceHolder = __BuildControlheadContent()
            parser.AddParsedSubObject(headHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(189294, 382, True))
            Dim mainHolder As ContentPlaceHolder = __BuildControlmainContent()
            parser.AddParsedSubObject(mainHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(189676, 287, True))
            Return mainForm
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myusers_muser_master)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"" >" & vbCrLf))
            Dim head As HtmlHead = __BuildControlHead1()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(189963, 508, True))
            Dim mainForm As HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(mainForm)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "        <div id=""footer"">" & vbCrLf & vbTab & vbTab & vbTab & "<div id=""footer_hold"">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & " " & vbTab & "velveRia, System by <a href=""http://samplesoftware.example/"" class=""sgfooter"" target=""_blank"">Sample Software Ltd</a>" & vbCrLf & vbTab & vbTab & vbTab & "</div>" & vbCrLf & vbTab & "</div>" & vbCrLf & "    </div>" & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
