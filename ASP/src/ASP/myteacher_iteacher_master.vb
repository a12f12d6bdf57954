' Lays out the teacher master page: a head with a title and two stylesheets, then a form holding a
' left-hand menu, a user label and the headContent and mainContent placeholders, then a footer and
' a site-map data source. Content pages register templates under those placeholder IDs. When the
' form is built, each placeholder fetches its template from ContentTemplates and instantiates it,
' or adds whitespace if no template was supplied. The build methods also store created controls in
' base-class fields such as Head1, form1, phdCurrentTime and lblUser, so code-behind can fill
' them. The order of calls in __BuildControlTree is the render order.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myteacher_iteacher_master
        Inherits MyTeacher_iTeacher

        Private __Template_headContent As System.Web.UI.ITemplate
        Private __Template_mainContent As System.Web.UI.ITemplate
        ''' <summary>
        ''' Guards the one-time reset of the shared string resource field. It is shared by all
        ''' master instances.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/myTeacher/iTeacher.master"
            If Not __initialized Then
                __stringResource = Nothing
                __initialized = True
            End If
            ' ContentPlaceHolders is a per-instance list, so it is filled on every construction
            ' rather than inside the one-time block. It names the placeholders that content pages
            ' may target.
            ContentPlaceHolders.Add("headcontent")
            ContentPlaceHolders.Add("maincontent")
        End Sub

        ''' <summary>
        ''' Single means the template is instantiated once, so the controls inside it can be reached
        ''' directly instead of per repeated item.
        ''' </summary>
        <System.Web.UI.TemplateInstanceAttribute(System.Web.UI.TemplateInstance.Single)>
        <System.Web.UI.TemplateContainer(GetType(System.Web.UI.MasterPage))>
        Public Overridable Property Template_headContent() As System.Web.UI.ITemplate
            Get
                Return __Template_headContent
            End Get
            Set(ByVal value As System.Web.UI.ITemplate)
                __Template_headContent = value
            End Set
        End Property

        <System.Web.UI.TemplateInstanceAttribute(System.Web.UI.TemplateInstance.Single)>
        <System.Web.UI.TemplateContainer(GetType(System.Web.UI.MasterPage))>
        Public Overridable Property Template_mainContent() As System.Web.UI.ITemplate
            Get
                Return __Template_mainContent
            End Get
            Set(ByVal value As System.Web.UI.ITemplate)
                __Template_mainContent = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.HtmlControls.HtmlTitle
            ' Supplies the default title text. A content page's Title takes its place, so each
            ' page shows the title it sets.
            Dim title As New System.Web.UI.HtmlControls.HtmlTitle()
            Dim parser As System.Web.UI.IParserAccessor = title
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Untitled Page"))
            Return title
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.HtmlControls.HtmlLink
            Dim link As New System.Web.UI.HtmlControls.HtmlLink()
            link.Href = "../App_Themes/system.css"
            ' rel and type are set through IAttributeAccessor, so they render as plain attributes
            ' on the link element.
            DirectCast(link, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.HtmlControls.HtmlLink
            Dim link As New System.Web.UI.HtmlControls.HtmlLink()
            link.Href = "../App_Themes/cpanel.css"
            DirectCast(link, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As System.Web.UI.HtmlControls.HtmlHead
            ' Passing "head" makes the control render as the head element. Page.Header refers to
            ' it, and the page title and theme stylesheets are written into it.
            Dim head As New System.Web.UI.HtmlControls.HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            Dim title As System.Web.UI.HtmlControls.HtmlTitle = __BuildControl__control2()
            Dim parser As System.Web.UI.IParserAccessor = head
            parser.AddParsedSubObject(title)
            Dim systemCss As System.Web.UI.HtmlControls.HtmlLink = __BuildControl__control3()
            parser.AddParsedSubObject(systemCss)
            Dim panelCss As System.Web.UI.HtmlControls.HtmlLink = __BuildControl__control4()
            parser.AddParsedSubObject(panelCss)
            Return head
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlphdCurrentTime() As System.Web.UI.WebControls.PlaceHolder
            Dim ctrl As New System.Web.UI.WebControls.PlaceHolder()
            phdCurrentTime = ctrl
            ctrl.ID = "phdCurrentTime"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblUser() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblUser = ctrl
            ' The skin is taken from the page, because theme settings belong to the page rather
            ' than the master.
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "lblUser"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlheadContent() As System.Web.UI.WebControls.ContentPlaceHolder
            Dim ctrl As New System.Web.UI.WebControls.ContentPlaceHolder()
            headContent = ctrl
            ctrl.ID = "headContent"
            ' ContentTemplates is Nothing when no content page has supplied templates, so the
            ' lookup is skipped in that case.
            If ContentTemplates IsNot Nothing Then
                ' A missing key returns Nothing, which falls through to the whitespace default
                ' below. None of the pages shown registers headContent, so all three get that
                ' default.
                __Template_headContent = DirectCast(ContentTemplates("headContent"), System.Web.UI.ITemplate)
            End If
            If __Template_headContent IsNot Nothing Then
                __Template_headContent.InstantiateIn(ctrl)
            Else
                Dim parser As System.Web.UI.IParserAccessor = ctrl
                parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            End If
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlmainContent() As System.Web.UI.WebControls.ContentPlaceHolder
            Dim ctrl As New System.Web.UI.WebControls.ContentPlaceHolder()
            mainContent = ctrl
            ctrl.ID = "mainContent"
            If ContentTemplates IsNot Nothing Then
                ' Looks up the same mainContent key that the content pages use in
                ' AddContentTemplate.
                __Template_mainContent = DirectCast(ContentTemplates("mainContent"), System.Web.UI.ITemplate)
            End If
            If __Template_mainContent IsNot Nothing Then
                ' Instantiating the template here puts the content page's controls inside this
                ' placeholder, so their client IDs carry its ID as a prefix. The Search page's
                ' Select link relies on that prefix.
                __Template_mainContent.InstantiateIn(ctrl)
            Else
                Dim parser As System.Web.UI.IParserAccessor = ctrl
                parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                "))
            End If
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
            Dim form As New System.Web.UI.HtmlControls.HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim parser As System.Web.UI.IParserAccessor = form
            ' Opens the nested left-column divs. The closing tags come in later literals, so edits
            ' must keep them balanced.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & vbTab & vbTab & "<div id=""leftcolumn"">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & "<div class=""module_menu"">" & vbCrLf & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & "                                "))
            Dim currentTime As System.Web.UI.WebControls.PlaceHolder = __BuildControlphdCurrentTime()
            ' The empty placeholder sits at the top of the menu block, where base-class code can
            ' add controls.
            parser.AddParsedSubObject(currentTime)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(103082, 1412, True))
            ' The Classes entry nests links to each Classes page, including My Subjects and
            ' Search. All paths are absolute and include the application root folder.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<ul class=""menu"">" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Default.aspx"">Home</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Attend/Default.aspx"">Attend</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Classes/Default.aspx"">Classes</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myTeacher/Classes/Assessment.aspx"">Assessment</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myTeacher/Classes/AssessmentMain.aspx"">Assessment Main</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myTeacher/Classes/AutoAssessment.aspx"">Auto Assessment</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myTeacher/Classes/AutoMain.aspx"">Auto Main</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myTeacher/Classes/ClassDetails.aspx"">Class Details</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myTeacher/Classes/ClassList.aspx"">Class List</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myTeacher/Classes/ConfirmedAssessments.aspx"">Confirmed Assessments</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myTeacher/Classes/DownloadAssTemplate.aspx"">Download Ass Template</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myTeacher/Classes/mySubjects.aspx"">My Subjects</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myTeacher/Classes/Search.aspx"">Search</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Remarks/Default.aspx"">Remarks</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Reports/Default.aspx"">Reports</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Schedule/Default.aspx"">Schedule</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/ToolBox/Default.aspx"">Tool Box</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myUsers/Default.aspx"">Change Password</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/iUserLog/iUsers/logOut.aspx"">Log Out</a></li>" &
                vbCrLf & "</ul>"))
            Dim userLabel As System.Web.UI.WebControls.Label = __BuildControllblUser()
            ' The user label follows the menu, and lblUser gives code-behind access to it.
            parser.AddParsedSubObject(userLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(104494, 1124, True))
            Dim headPlaceHolder As System.Web.UI.WebControls.ContentPlaceHolder = __BuildControlheadContent()
            ' Adding the placeholders in this order renders head content above the main content
            ' within the form.
            parser.AddParsedSubObject(headPlaceHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(105618, 382, True))
            Dim mainPlaceHolder As System.Web.UI.WebControls.ContentPlaceHolder = __BuildControlmainContent()
            parser.AddParsedSubObject(mainPlaceHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(106000, 287, True))
            Return form
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlAdminSiteMap() As System.Web.UI.WebControls.SiteMapDataSource
            Dim ctrl As New System.Web.UI.WebControls.SiteMapDataSource()
            AdminSiteMap = ctrl
            ctrl.ID = "AdminSiteMap"
            ' AdminProvider must be a site-map provider configured for the application, otherwise
            ' a control that reads this source fails.
            ctrl.SiteMapProvider = "AdminProvider"
            ' Hides the root node, so its children appear as the top level of any bound
            ' navigation.
            ctrl.ShowStartingNode = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal ctrl As myteacher_iteacher_master)
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' Writes the document type and opening html tag ahead of the head control.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            Dim head As System.Web.UI.HtmlControls.HtmlHead = __BuildControlHead1()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(106287, 500, True))
            Dim form As System.Web.UI.HtmlControls.HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(form)
            ' Closes the layout divs opened by the earlier literals and adds the footer.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "        <div id=""footer"">" & vbCrLf & vbTab & vbTab & vbTab & "<div id=""footer_hold"">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & " " & vbTab & "velveRia, System by <a href=""http://northwind.example/"" class=""sgfooter"" target=""_blank"">Northwind Software</a>" & vbCrLf & vbTab & vbTab & vbTab & "</div>" & vbCrLf & vbTab & "    </div>" & vbCrLf & "    </div>" & vbCrLf & vbTab))
            Dim siteMap As System.Web.UI.WebControls.SiteMapDataSource = __BuildControlAdminSiteMap()
            ' The site-map source is added after the form and outside it. It renders no markup of
            ' its own, so its position affects only the control order.
            parser.AddParsedSubObject(siteMap)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            ' Building the tree here, during framework initialization, ensures the placeholders
            ' exist when the content pages' templates are merged in.
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
