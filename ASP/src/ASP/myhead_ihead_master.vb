' Builds the iHead master page's control tree in code when the page framework initializes.
' FrameworkInitialize registers the string resource and then calls BuildControlTree, which appends
' markup literals and server controls to the page in the order they render. Each BuildControl
' helper creates one control, stores it in the matching field of myHead_iHead, sets its ID and
' returns it for its caller to add. Those fields are therefore filled before myHead_iHead's
' Page_Load writes the date, user and portal name into them. The two content placeholders are
' filled from templates the content page supplies through ContentTemplates, with whitespace as the
' fallback.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myhead_ihead_master
        Inherits Global.myHead_iHead

        ''' <summary>
        ''' Template for the head region. BuildControlHeadContent replaces it with the
        ''' ContentTemplates entry whenever that collection exists, so a value set through
        ''' Template_headContent only survives when ContentTemplates is Nothing.
        ''' </summary>
        Private mTemplateHeadContent As ITemplate
        Private mTemplateMainContent As ITemplate
        ''' <summary>
        ''' Shared across all instances: the first constructor run sets mStringResource once and
        ''' flips mInitialized, so later instances skip that step.
        ''' </summary>
        Private Shared mInitialized As Boolean
        Private Shared mStringResource As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' Fixes the master's virtual path to ~/myHead/iHead.master; relative URLs such as the
            ' stylesheet hrefs are resolved against this folder.
            Me.AppRelativeVirtualPath = "~/myHead/iHead.master"
            If Not mInitialized Then
                mStringResource = Nothing
                mInitialized = True
            End If
            ' Declares the region names that content pages may fill through their Content
            ' controls.
            ContentPlaceHolders.Add("headcontent")
            ContentPlaceHolders.Add("maincontent")
        End Sub

        ''' <summary>
        ''' TemplateInstance.Single makes the template's controls instantiate once, so they can be
        ''' reached as fields; TemplateContainer types Container in binding expressions inside the
        ''' template as MasterPage.
        ''' </summary>
        <TemplateInstanceAttribute(TemplateInstance.Single)>
        <TemplateContainer(GetType(MasterPage))>
        Public Overridable Property Template_headContent As ITemplate
            Get
                Return mTemplateHeadContent
            End Get
            Set(ByVal value As ITemplate)
                mTemplateHeadContent = value
            End Set
        End Property

        <TemplateInstanceAttribute(TemplateInstance.Single)>
        <TemplateContainer(GetType(MasterPage))>
        Public Overridable Property Template_mainContent As ITemplate
            Get
                Return mTemplateMainContent
            End Get
            Set(ByVal value As ITemplate)
                mTemplateMainContent = value
            End Set
        End Property

        ''' <summary>
        ''' Returns count tab characters, used to indent the literal markup; for example, Tabs(3)
        ''' gives three tabs. A count of 0 gives an empty string, and a negative count throws
        ''' ArgumentOutOfRangeException from the String constructor.
        ''' </summary>
        Private Shared Function Tabs(ByVal count As Integer) As String
            Return New String(ControlChars.Tab, count)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlTitle() As HtmlTitle
            ' The title defaults to the literal text Untitled Page, added as the title's only
            ' child.
            Dim ctrl As New HtmlTitle()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Untitled Page"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlSystemStyle() As HtmlLink
            Dim ctrl As New HtmlLink()
            ' HtmlLink resolves Href against the master's folder, so ../App_Themes from ~/myHead/
            ' points at App_Themes at the application root. HtmlLink has no typed properties for
            ' rel and type, so they are set as raw attributes.
            ctrl.Href = "../App_Themes/system.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlPanelStyle() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../App_Themes/cpanel.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlHead1() As HtmlHead
            ' Head1 is assigned before the children are added. The children go in title,
            ' system.css, cpanel.css order, so where specificity is equal, rules in cpanel.css
            ' override those in system.css.
            Dim ctrl As New HtmlHead("head")
            Head1 = ctrl
            ctrl.ID = "Head1"
            Dim title As HtmlTitle = BuildControlTitle()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(title)
            Dim systemLink As HtmlLink = BuildControlSystemStyle()
            parser.AddParsedSubObject(systemLink)
            Dim panelLink As HtmlLink = BuildControlPanelStyle()
            parser.AddParsedSubObject(panelLink)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlLblPortal() As Label
            Dim ctrl As New Label()
            lblPortal = ctrl
            ' Applying the stylesheet-theme skin before setting other properties lets anything set
            ' afterwards, including the Text from Page_Load, win over the skin.
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "lblPortal"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlPhdCurrentTime() As PlaceHolder
            ' Left empty here; Page_Load adds a fresh date label to it on every request, postbacks
            ' included.
            Dim ctrl As New PlaceHolder()
            phdCurrentTime = ctrl
            ctrl.ID = "phdCurrentTime"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlLblUser() As Label
            Dim ctrl As New Label()
            lblUser = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "lblUser"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlHeadContent() As ContentPlaceHolder
            Dim ctrl As New ContentPlaceHolder()
            headContent = ctrl
            ctrl.ID = "headContent"
            ' When ContentTemplates exists, the lookup always overwrites the field. It yields
            ' Nothing if the content page has no headContent region, which sends control to the
            ' whitespace fallback below.
            If ContentTemplates IsNot Nothing Then
                mTemplateHeadContent = CType(ContentTemplates("headContent"), ITemplate)
            End If
            If mTemplateHeadContent IsNot Nothing Then
                ' InstantiateIn creates the content page's controls as children of the
                ' placeholder, so they render at this spot in the layout.
                mTemplateHeadContent.InstantiateIn(ctrl)
            Else
                Dim parser As IParserAccessor = ctrl
                parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            End If
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlMainContent() As ContentPlaceHolder
            Dim ctrl As New ContentPlaceHolder()
            mainContent = ctrl
            ctrl.ID = "mainContent"
            ' Same rules as the head region; for example, a content page supplying only
            ' headContent leaves this placeholder holding just a line break and spaces.
            If ContentTemplates IsNot Nothing Then
                mTemplateMainContent = CType(ContentTemplates("mainContent"), ITemplate)
            End If
            If mTemplateMainContent IsNot Nothing Then
                mTemplateMainContent.InstantiateIn(ctrl)
            Else
                Dim parser As IParserAccessor = ctrl
                parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            End If
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlForm1() As HtmlForm
            ' Everything a content page places in either region ends up inside this one server
            ' form, together with the menu, date and user label.
            Dim ctrl As New HtmlForm()
            form1 = ctrl
            ctrl.ID = "form1"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Tabs(3) & "<div id=""leftcolumn"">" & vbCrLf & Tabs(4) & "<div class=""module_menu"">" & vbCrLf & Tabs(3) & "        <div>" & vbCrLf & Tabs(4) & "        <div>" & vbCrLf & Tabs(5) & "        <div>" & vbCrLf & Tabs(5) & "            "))
            Dim timeHolder As PlaceHolder = BuildControlPhdCurrentTime()
            parser.AddParsedSubObject(timeHolder)
            ' The static markup between the controls comes from the string resource set by
            ' SetStringResourcePointer; the arguments select which slice of it is used.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(85879, 984, True))
            ' Menu links are root-relative paths written as literal text, so unlike the stylesheet
            ' hrefs they are not resolved by ASP.NET.
            parser.AddParsedSubObject(New LiteralControl("<ul class=""menu"">" &
                vbCrLf & "    <li><a href=""/velveRia/myHead/Default.aspx"">Home</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myHead/Financial.aspx"">Financial</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myHead/Records.aspx"">Records</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myHead/Search.aspx"">Search</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myUsers/Default.aspx"">Change Password</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/iUserLog/iUsers/logOut.aspx"">Log Out</a></li>" &
                vbCrLf & "</ul>"))
            Dim userLabel As Label = BuildControlLblUser()
            parser.AddParsedSubObject(userLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(86863, 1124, True))
            Dim headHolder As ContentPlaceHolder = BuildControlHeadContent()
            parser.AddParsedSubObject(headHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(87987, 382, True))
            Dim mainHolder As ContentPlaceHolder = BuildControlMainContent()
            parser.AddParsedSubObject(mainHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(88369, 287, True))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal ctrl As myhead_ihead_master)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            Dim head As HtmlHead = BuildControlHead1()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(88656, 277, True))
            Dim portalLabel As Label = BuildControlLblPortal()
            parser.AddParsedSubObject(portalLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Tabs(7) & "</h1>" & vbCrLf & Tabs(6) & "</td>" & vbCrLf & Tabs(5) & "</tr>" & vbCrLf & Tabs(4) & "</table>" & vbCrLf & Tabs(3) & "</div>" & vbCrLf & Tabs(3) & "<div id=""search""></div>" & vbCrLf & Tabs(3) & "<div class=""clr""></div>" & vbCrLf & Tabs(3) & "<div class=""cpathway""></div>" & vbCrLf & Tabs(3) & "<div class=""clr""></div>" & vbCrLf & "        </div>" & vbCrLf & "        <div id=""content"" class=""left"">" & vbCrLf & "        "))
            Dim form As HtmlForm = BuildControlForm1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "        <div id=""footer"">" & vbCrLf & Tabs(3) & "<div id=""footer_hold"">" & vbCrLf & Tabs(4) & " " & vbTab & "velveRia, System by <a href=""http://www.systemsvendor.example/"" class=""sgfooter"" target=""_blank"">Valbeto (GH) Systems</a>" & vbCrLf & Tabs(3) & "</div>" & vbCrLf & vbTab & "    </div>" & vbCrLf & "    </div>" & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The string resource pointer must be set before BuildControlTree, because every
            ' CreateResourceBasedLiteralControl call reads from it.
            Me.SetStringResourcePointer(mStringResource, 0)
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
