' Builds the control tree of a master page when the framework initializes it. The tree holds a
' fixed XHTML preamble, a head with a title and two stylesheet links, and a server form that wraps
' two content placeholders in static markup and resource-backed literals. FrameworkInitialize sets
' the shared string resource pointer before BuildControlTree runs, because the resource-based
' literals read from it. BuildControlTree calls BuildHead and then BuildForm in document order,
' and BuildForm calls BuildHeadContent and BuildMainContent in turn. Each placeholder is filled
' from a content page's template when one exists, and otherwise with whitespace.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
    ''' <summary>
    ''' Derives from About_gen, so Head1, form1, headContent and mainContent are fields it inherits,
    ''' and the builder methods assign them.
    ''' </summary>
    Public Class about_gen_master
        Inherits Global.About_gen

        Private templateHeadContent As ITemplate
        Private templateMainContent As ITemplate
        ''' <summary>
        ''' Shared by all instances, so the constructor resets stringResource only the first time it
        ''' runs in the application domain.
        ''' </summary>
        Private Shared initialized As Boolean
        Private Shared stringResource As Object

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/About/gen.master"
            If Not initialized Then
                stringResource = Nothing
                initialized = True
            End If
            ' Registers the names a content page may fill; the build methods later look up
            ' templates by key in ContentTemplates.
            ContentPlaceHolders.Add("headcontent")
            ContentPlaceHolders.Add("maincontent")
        End Sub

        ''' <summary>
        ''' Single-instance templates are instantiated once into their placeholder.
        ''' </summary>
        <TemplateContainer(GetType(MasterPage))>
        <TemplateInstance(TemplateInstance.Single)>
        Public Overridable Property Template_headContent As ITemplate
            Get
                Return templateHeadContent
            End Get
            Set(value As ITemplate)
                templateHeadContent = value
            End Set
        End Property

        <TemplateContainer(GetType(MasterPage))>
        <TemplateInstance(TemplateInstance.Single)>
        Public Overridable Property Template_mainContent As ITemplate
            Get
                Return templateMainContent
            End Get
            Set(value As ITemplate)
                templateMainContent = value
            End Set
        End Property

        Private Function BuildTitle() As HtmlTitle
            Dim title As New HtmlTitle()
            Dim parser As IParserAccessor = title
            ' The title text is a child literal, so the page renders "Untitled Page" unless
            ' something later changes the title.
            parser.AddParsedSubObject(New LiteralControl("Untitled Page"))
            Return title
        End Function

        Private Function BuildSystemStyleLink() As HtmlLink
            Dim link As New HtmlLink()
            ' The relative href climbs one level from the About folder to reach App_Themes.
            link.Href = "../App_Themes/system.css"
            Dim attributes As IAttributeAccessor = link
            attributes.SetAttribute("rel", "stylesheet")
            attributes.SetAttribute("type", "text/css")
            Return link
        End Function

        Private Function BuildPanelStyleLink() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../App_Themes/cpanel.css"
            Dim attributes As IAttributeAccessor = link
            attributes.SetAttribute("rel", "stylesheet")
            attributes.SetAttribute("type", "text/css")
            Return link
        End Function

        Private Function BuildHead() As HtmlHead
            Dim head As New HtmlHead("head")
            ' Storing the head in the inherited field lets page code reach it after the tree is
            ' built.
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

        Private Function BuildHeadContent() As ContentPlaceHolder
            Dim placeHolder As New ContentPlaceHolder()
            headContent = placeHolder
            placeHolder.ID = "headContent"
            ' ContentTemplates is Nothing when no content page supplied templates, and then the
            ' value set through Template_headContent is kept; a missing key yields Nothing and
            ' leads to the whitespace branch.
            If ContentTemplates IsNot Nothing Then
                templateHeadContent = DirectCast(ContentTemplates("headContent"), ITemplate)
            End If
            If templateHeadContent IsNot Nothing Then
                templateHeadContent.InstantiateIn(placeHolder)
            Else
                Dim parser As IParserAccessor = placeHolder
                ' When no template exists, only whitespace is emitted, so the placeholder renders
                ' empty.
                parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            End If
            Return placeHolder
        End Function

        Private Function BuildMainContent() As ContentPlaceHolder
            Dim placeHolder As New ContentPlaceHolder()
            mainContent = placeHolder
            placeHolder.ID = "mainContent"
            ' Same lookup as BuildHeadContent, keyed by "mainContent".
            If ContentTemplates IsNot Nothing Then
                templateMainContent = DirectCast(ContentTemplates("mainContent"), ITemplate)
            End If
            If templateMainContent IsNot Nothing Then
                templateMainContent.InstantiateIn(placeHolder)
            Else
                Dim parser As IParserAccessor = placeHolder
                parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            End If
            Return placeHolder
        End Function

        Private Function BuildForm() As HtmlForm
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim parser As IParserAccessor = form
            ' Opens the layout divs around the heading area; later literals and the footer markup
            ' close them.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & vbTab & "    <div id=""maincolumn_full"">" & vbCrLf & vbTab & vbTab & "        <div class=""nopad"">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & "    <div id=""latest"" class=""left""></div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & "    <div class=""componentheading"">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & "        "))
            Dim headHolder As ContentPlaceHolder = BuildHeadContent()
            parser.AddParsedSubObject(headHolder)
            ' CreateResourceBasedLiteralControl takes a slice of the string resource by offset and
            ' length, so it needs the pointer set in FrameworkInitialize; the order of calls fixes
            ' the render order.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(181898, 382, True))
            Dim mainHolder As ContentPlaceHolder = BuildMainContent()
            parser.AddParsedSubObject(mainHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(182280, 287, True))
            ' An app-rooted path, so the link does not depend on the folder of the current page.
            parser.AddParsedSubObject(New LiteralControl("<p><a href=""/velveRia/Default.aspx"">Home</a></p>"))
            Return form
        End Function

        Private Sub BuildControlTree(ByVal master As about_gen_master)
            Dim parser As IParserAccessor = master
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"" >" & vbCrLf))
            Dim head As HtmlHead = BuildHead()
            parser.AddParsedSubObject(head)
            ' Markup between the head and the form comes from the string resource.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(182567, 499, True))
            Dim form As HtmlForm = BuildForm()
            parser.AddParsedSubObject(form)
            ' Appended last, so the footer and the closing body and html tags render after the
            ' form.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "        <div id=""footer"">" & vbCrLf & vbTab & vbTab & vbTab & "<div id=""footer_hold"">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & " " & vbTab & "velveRia, System by <a href=""http://brightpath.example/"" class=""sgfooter"" target=""_blank"">Brightpath Software</a>" & vbCrLf & vbTab & vbTab & vbTab & "</div>" & vbCrLf & vbTab & "</div>" & vbCrLf & "    </div>" & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first, and the resource pointer is set before the tree
            ' is built because the resource literals read from it.
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
