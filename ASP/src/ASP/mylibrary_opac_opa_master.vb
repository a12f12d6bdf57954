' Builds the catalogue master layout as a control tree. FrameworkInitialize points the literals at
' the shared string resource and then calls BuildControlTree, which emits the doctype and html
' opening, the head, resource markup, the form and the closing footer markup in that order.
' BuildForm places the two ContentPlaceHolders between resource-based literals, and each
' placeholder fills itself from the template a content page registered under its name, or from
' whitespace when none is found. The template fields carry templates between the property setters
' and the build methods, while the shared fields are set only by the first instance.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' The catalogue layout: a head with the two theme stylesheets, then a form holding both
    ''' content areas between resource-based markup.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mylibrary_opac_opa_master
        Inherits myLibrary_Opac_opa

        ''' <summary>
        ''' Set through Template_headContent, but replaced in BuildHeadContent whenever
        ''' ContentTemplates exists.
        ''' </summary>
        Private headContentTemplate As ITemplate
        Private mainContentTemplate As ITemplate
        Private Shared initialized As Boolean
        Private Shared stringResource As Object

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/myLibrary/Opac/opa.master"
            ' Shared flag, so the resource is cleared once per type rather than per request.
            If Not initialized Then
                stringResource = Nothing
                initialized = True
            End If
            ' Registered in lower case. A page's content areas must name one of these two
            ' placeholders.
            Me.ContentPlaceHolders.Add("headcontent")
            Me.ContentPlaceHolders.Add("maincontent")
        End Sub

        ''' <summary>
        ''' Single-instance templates expose their controls directly on the page instead of through
        ''' a repeating container.
        ''' </summary>
        <TemplateContainer(GetType(MasterPage))>
        <TemplateInstanceAttribute(TemplateInstance.Single)>
        Public Overridable Property Template_headContent() As ITemplate
            Get
                ' Returns whatever BuildHeadContent last stored, which after the build is the
                ' content page's template or Nothing.
                Return headContentTemplate
            End Get
            Set(ByVal value As ITemplate)
                headContentTemplate = value
            End Set
        End Property

        <TemplateContainer(GetType(MasterPage))>
        <TemplateInstanceAttribute(TemplateInstance.Single)>
        Public Overridable Property Template_mainContent() As ITemplate
            Get
                Return mainContentTemplate
            End Get
            Set(ByVal value As ITemplate)
                mainContentTemplate = value
            End Set
        End Property

        ''' <summary>
        ''' The text is only a default, because a Title set by the content page replaces it on
        ''' render.
        ''' </summary>
        Private Function BuildTitle() As HtmlTitle
            Dim title As New HtmlTitle()
            Dim parser As IParserAccessor = title
            parser.AddParsedSubObject(New LiteralControl("Untitled Page"))
            Return title
        End Function

        Private Function BuildSystemStyleLink() As HtmlLink
            Dim link As New HtmlLink()
            ' The master and both pages sit in ~/myLibrary/Opac, so this relative path points at
            ' ~/myLibrary/App_Themes/system.css.
            link.Href = "../App_Themes/system.css"
            ' HtmlLink has no typed properties for rel and type, so they are written as raw
            ' attributes.
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        Private Function BuildPanelStyleLink() As HtmlLink
            Dim link As New HtmlLink()
            ' Added after system.css, so rules here win where both stylesheets set the same
            ' property.
            link.Href = "../App_Themes/cpanel.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        Private Function BuildHead() As HtmlHead
            Dim head As New HtmlHead("head")
            ' Assigned before the ID and children are set, so the inherited field refers to this
            ' same head control.
            Head1 = head
            head.ID = "Head1"
            Dim title As HtmlTitle = BuildTitle()
            Dim parser As IParserAccessor = head
            ' The order of the Add calls sets the output order: title first, then the two
            ' stylesheet links.
            parser.AddParsedSubObject(title)
            Dim systemLink As HtmlLink = BuildSystemStyleLink()
            parser.AddParsedSubObject(systemLink)
            Dim panelLink As HtmlLink = BuildPanelStyleLink()
            parser.AddParsedSubObject(panelLink)
            Return head
        End Function

        Private Function BuildHeadContent() As ContentPlaceHolder
            Dim holder As New ContentPlaceHolder()
            ' The inherited field is pointed at this holder before it is filled.
            headContent = holder
            holder.ID = "headContent"
            ' A template supplied by the content page replaces the default. When there is none,
            ' the area renders only whitespace.
            If Me.ContentTemplates IsNot Nothing Then
                ' When ContentTemplates exists, a missing "headContent" entry yields Nothing and
                ' so discards any template set through the property.
                headContentTemplate = CType(Me.ContentTemplates("headContent"), ITemplate)
            End If
            If headContentTemplate IsNot Nothing Then
                ' InstantiateIn runs the page's BuildHeadContent, adding its script tag to this
                ' holder.
                headContentTemplate.InstantiateIn(holder)
            Else
                Dim parser As IParserAccessor = holder
                parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            End If
            Return holder
        End Function

        Private Function BuildMainContent() As ContentPlaceHolder
            Dim holder As New ContentPlaceHolder()
            mainContent = holder
            holder.ID = "mainContent"
            If Me.ContentTemplates IsNot Nothing Then
                ' Same lookup as the head area; the default page supplies the search controls and
                ' the result list here.
                mainContentTemplate = CType(Me.ContentTemplates("mainContent"), ITemplate)
            End If
            If mainContentTemplate IsNot Nothing Then
                mainContentTemplate.InstantiateIn(holder)
            Else
                Dim parser As IParserAccessor = holder
                ' Only whitespace renders when no page supplies this area, as happens for a page
                ' without a mainContent template.
                parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            End If
            Return holder
        End Function

        ''' <summary>
        ''' The order is resource markup, head area, markup, main area, closing markup. The head
        ''' area sits inside the form in the body, not in the head element.
        ''' </summary>
        Private Function BuildForm() As HtmlForm
            Dim form As New HtmlForm()
            ' Assigned first so the inherited form1 field names the same form that posts back.
            form1 = form
            form.ID = "form1"
            Dim parser As IParserAccessor = form
            ' These three literals read their markup from the string resource set in
            ' FrameworkInitialize.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(74606, 1036, True))
            Dim headHolder As ContentPlaceHolder = BuildHeadContent()
            parser.AddParsedSubObject(headHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(75642, 382, True))
            Dim mainHolder As ContentPlaceHolder = BuildMainContent()
            parser.AddParsedSubObject(mainHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(76024, 287, True))
            Return form
        End Function

        Private Sub BuildControlTree(ByVal ctrl As mylibrary_opac_opa_master)
            Dim parser As IParserAccessor = ctrl
            ' Opens the document. The divs and body closed at the end are opened in the resource
            ' markup between these literals.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf &
                "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf &
                "<html xmlns=""http://www.w3.org/1999/xhtml"" >" & vbCrLf))
            ' The head is added before the form, so it renders ahead of the body markup that
            ' follows.
            Dim head As HtmlHead = BuildHead()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(76311, 497, True))
            Dim form As HtmlForm = BuildForm()
            parser.AddParsedSubObject(form)
            ' Closes the divs, body and html opened earlier; it must stay in step with the
            ' resource markup that opened them.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf &
                "        <div id=""footer"">" & vbCrLf &
                vbTab & vbTab & vbTab & "<div id=""footer_hold"">" & vbCrLf &
                vbTab & vbTab & vbTab & vbTab & " " & vbTab & "velveRia, System by <a href=""http://vendor.example/"" class=""sgfooter"" target=""_blank"">Example Vendor</a>" & vbCrLf &
                vbTab & vbTab & vbTab & "</div>" & vbCrLf &
                vbTab & "</div>" & vbCrLf &
                "    </div>" & vbCrLf &
                "</body>" & vbCrLf &
                "</html>" & vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Unlike the pages, the master registers no file dependencies and does not call
        ''' ValidateInput.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The four resource-based literals built afterwards, one here and three in BuildForm,
            ' all read through this pointer, so it has to be set first.
            Me.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
