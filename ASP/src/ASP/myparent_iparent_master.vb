' Builds the control tree of the iParent master page in code: an XHTML doctype, a head with a
' title and two stylesheet links, and a form that holds a left-column menu, a time placeholder, a
' user label and the two content placeholders, followed by the closing footer markup.
' FrameworkInitialize sets up the shared string resource and then calls BuildControlTree, which
' calls BuildHead1 and BuildForm1, and those call the smaller Build functions. Each Build function
' creates one control, stores it in the matching member of the base class myParent_iParent, sets
' its ID and attaches its children. Controls render in the order they are added, so the sequence
' of AddParsedSubObject calls fixes the page layout.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myparent_iparent_master
        Inherits Global.myParent_iParent

        ''' <summary>
        ''' Holds the template for the headContent placeholder; BuildHeadContent overwrites it from
        ''' ContentTemplates whenever that dictionary is set.
        ''' </summary>
        Private _templateHeadContent As ITemplate
        Private _templateMainContent As ITemplate
        ''' <summary>
        ''' These are shared by all instances, so the one-time setup in the constructor runs only
        ''' for the first instance in the application domain.
        ''' </summary>
        Private Shared initialized As Boolean
        Private Shared stringResource As Object

        ''' <summary>
        ''' Sets the virtual path and registers, in lower case, the placeholder names that content
        ''' pages may fill; both happen for every instance.
        ''' </summary>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/myParent/iParent.master"
            If Not initialized Then
                stringResource = Nothing
                initialized = True
            End If
            ContentPlaceHolders.Add("headcontent")
            ContentPlaceHolders.Add("maincontent")
        End Sub

        ''' <summary>
        ''' TemplateContainer binds the template's content against a MasterPage container, and
        ''' TemplateInstance.Single means the template is instantiated only once.
        ''' </summary>
        <TemplateContainer(GetType(MasterPage))>
        <TemplateInstance(TemplateInstance.Single)>
        Public Overridable Property Template_headContent As ITemplate
            Get
                Return _templateHeadContent
            End Get
            Set(value As ITemplate)
                _templateHeadContent = value
            End Set
        End Property

        <TemplateContainer(GetType(MasterPage))>
        <TemplateInstance(TemplateInstance.Single)>
        Public Overridable Property Template_mainContent As ITemplate
            Get
                Return _templateMainContent
            End Get
            Set(value As ITemplate)
                _templateMainContent = value
            End Set
        End Property

        Private Function BuildTitle() As HtmlTitle
            Dim title As New HtmlTitle()
            Dim parser As IParserAccessor = title
            parser.AddParsedSubObject(New LiteralControl("Untitled Page"))
            Return title
        End Function

        ''' <summary>
        ''' Stylesheets are built separately; BuildHead1 adds system.css before cpanel.css, so
        ''' cpanel.css rules win when selectors have equal specificity.
        ''' </summary>
        Private Function BuildSystemStyleLink() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../App_Themes/system.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        Private Function BuildPanelStyleLink() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../App_Themes/cpanel.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        ''' <summary>
        ''' Exposes the head as Head1 and adds the title, system.css and cpanel.css in that order.
        ''' </summary>
        Private Function BuildHead1() As HtmlHead
            Dim head As New HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            Dim title As HtmlTitle = BuildTitle()
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(title)
            Dim systemLink As HtmlLink = BuildSystemStyleLink()
            parser.AddParsedSubObject(systemLink)
            Dim panelLink As HtmlLink = BuildPanelStyleLink()
            parser.AddParsedSubObject(panelLink)
            Return head
        End Function

        ''' <summary>
        ''' Empty placeholder exposed as phdCurrentTime; anything put into it through that member
        ''' renders between the opening menu divs and the following resource literal.
        ''' </summary>
        Private Function BuildPhdCurrentTime() As PlaceHolder
            Dim holder As New PlaceHolder()
            phdCurrentTime = holder
            holder.ID = "phdCurrentTime"
            Return holder
        End Function

        Private Function BuildLblUser() As Label
            Dim userLabel As New Label()
            lblUser = userLabel
            ' Applies the page theme's stylesheet skin to the new label before its ID is assigned.
            userLabel.ApplyStyleSheetSkin(Me.Page)
            userLabel.ID = "lblUser"
            Return userLabel
        End Function

        ''' <summary>
        ''' Content pages supply a template keyed by the placeholder ID; when ContentTemplates
        ''' exists, its entry replaces any template set through Template_headContent.
        ''' </summary>
        Private Function BuildHeadContent() As ContentPlaceHolder
            Dim holder As New ContentPlaceHolder()
            headContent = holder
            holder.ID = "headContent"
            If ContentTemplates IsNot Nothing Then
                _templateHeadContent = CType(ContentTemplates("headContent"), ITemplate)
            End If
            ' With no template, the placeholder gets only a whitespace literal, so the section
            ' renders empty.
            If _templateHeadContent IsNot Nothing Then
                _templateHeadContent.InstantiateIn(holder)
            Else
                Dim parser As IParserAccessor = holder
                parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            End If
            Return holder
        End Function

        ''' <summary>
        ''' Follows the same steps as BuildHeadContent for mainContent, with a longer whitespace
        ''' default.
        ''' </summary>
        Private Function BuildMainContent() As ContentPlaceHolder
            Dim holder As New ContentPlaceHolder()
            mainContent = holder
            holder.ID = "mainContent"
            If ContentTemplates IsNot Nothing Then
                _templateMainContent = CType(ContentTemplates("mainContent"), ITemplate)
            End If
            If _templateMainContent IsNot Nothing Then
                _templateMainContent.InstantiateIn(holder)
            Else
                Dim parser As IParserAccessor = holder
                parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            End If
            Return holder
        End Function

        ''' <summary>
        ''' Builds the form body in render order: the opening left-column divs, the time
        ''' placeholder, a resource literal, the fixed menu, the user label, then the headContent
        ''' and mainContent placeholders, each followed by a resource literal.
        ''' </summary>
        Private Function BuildForm1() As HtmlForm
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & vbTab & vbTab & "<div id=""leftcolumn"">" &
                vbCrLf & vbTab & vbTab & vbTab & vbTab & "<div class=""module_menu"">" &
                vbCrLf & vbTab & vbTab & vbTab & "        <div>" &
                vbCrLf & vbTab & vbTab & vbTab & vbTab & "        <div>" &
                vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "        <div>" &
                vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "            "))
            Dim timeHolder As PlaceHolder = BuildPhdCurrentTime()
            parser.AddParsedSubObject(timeHolder)
            ' This literal's text is read from the string resource registered in
            ' FrameworkInitialize; the two numbers locate the text within that resource and must
            ' stay paired with it.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(47244, 804, True))
            ' Menu links use absolute paths under /velveRia, so hosting the application under
            ' another virtual directory breaks them.
            parser.AddParsedSubObject(New LiteralControl("<ul class=""menu"">" &
                vbCrLf & "    <li><a href=""/velveRia/myParent/Default.aspx"">Home</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myUsers/Default.aspx"">Change Password</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/iUserLog/iUsers/logOut.aspx"">Log Out</a></li>" &
                vbCrLf & "</ul>"))
            Dim userLabel As Label = BuildLblUser()
            parser.AddParsedSubObject(userLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(48048, 1124, True))
            Dim headHolder As ContentPlaceHolder = BuildHeadContent()
            parser.AddParsedSubObject(headHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(49172, 382, True))
            Dim mainHolder As ContentPlaceHolder = BuildMainContent()
            parser.AddParsedSubObject(mainHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(49554, 287, True))
            Return form
        End Function

        ''' <summary>
        ''' Adds the top-level children to the master itself; tags closed in the final literal, such
        ''' as body and html, are opened elsewhere in this literal sequence, so edits must keep them
        ''' balanced.
        ''' </summary>
        Private Sub BuildControlTree(ctrl As myparent_iparent_master)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf &
                "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" &
                vbCrLf & vbCrLf))
            Dim head As HtmlHead = BuildHead1()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(49841, 509, True))
            Dim form As HtmlForm = BuildForm1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" &
                vbCrLf & "        <div id=""footer"">" &
                vbCrLf & vbTab & vbTab & vbTab & "<div id=""footer_hold"">" &
                vbCrLf & vbTab & vbTab & vbTab & vbTab & " " & vbTab & "velveRia, System by <a href=""http://sample-software.example/"" class=""sgfooter"" target=""_blank"">Sample Software Co.</a>" &
                vbCrLf & vbTab & vbTab & vbTab & "</div>" &
                vbCrLf & vbTab & "    </div>" &
                vbCrLf & "    </div>" &
                vbCrLf & "</body>" &
                vbCrLf & "</html>" &
                vbCrLf))
        End Sub

        ''' <summary>
        ''' The string resource pointer must be set before BuildControlTree runs, because every
        ''' CreateResourceBasedLiteralControl call reads from it.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
