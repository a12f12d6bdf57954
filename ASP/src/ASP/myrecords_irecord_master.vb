' Builds the master page's fixed control tree: an XHTML doctype, a server-side head with a title
' and two stylesheets, and a form that holds a hard-coded menu, a current-time placeholder, a user
' label and the two content placeholders. After the form come a footer and a site map data source.
' FrameworkInitialize sets the shared string-resource pointer and then calls __BuildControlTree,
' which calls one builder per control in output order. Each builder creates its control, stores it
' in the matching field, such as Head1, form1 or lblUser, and returns it so the caller can add it
' as a child. The two placeholders take their content from the templates a content page registers
' under "headContent" and "mainContent", and show whitespace when no template is found.
Option Strict On
Option Explicit On
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class myrecords_irecord_master
        Inherits myRecords_iRecord

        ''' <summary>
        ''' Holds the template instantiated into headContent; __BuildControlheadContent reloads it
        ''' from ContentTemplates whenever that collection exists, so a value set through the
        ''' property survives only when ContentTemplates is Nothing.
        ''' </summary>
        Private __Template_headContent As System.Web.UI.ITemplate
        Private __Template_mainContent As System.Web.UI.ITemplate
        ''' <summary>
        ''' Shared by every instance: the first constructor fills __stringResource and sets this
        ''' flag, and later instances skip that block.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            ' The app-relative path by which content pages refer to this master through
            ' MasterPageFile.
            Me.AppRelativeVirtualPath = "~/myRecords/iRecord.master"
            If Not __initialized Then
                __stringResource = Nothing
                __initialized = True
            End If
            ' These lowercase names are the IDs of the placeholders built in
            ' __BuildControlheadContent and __BuildControlmainContent.
            Me.ContentPlaceHolders.Add("headcontent")
            Me.ContentPlaceHolders.Add("maincontent")
        End Sub

        ''' <summary>
        ''' TemplateInstance.Single means the template is instantiated once per page, into the
        ''' single placeholder below.
        ''' </summary>
        <System.Web.UI.TemplateInstanceAttribute(System.Web.UI.TemplateInstance.Single), _
         System.Web.UI.TemplateContainer(GetType(System.Web.UI.MasterPage))> _
        Public Overridable Property Template_headContent() As System.Web.UI.ITemplate
            Get
                Return Me.__Template_headContent
            End Get
            Set(ByVal value As System.Web.UI.ITemplate)
                Me.__Template_headContent = value
            End Set
        End Property

        <System.Web.UI.TemplateInstanceAttribute(System.Web.UI.TemplateInstance.Single), _
         System.Web.UI.TemplateContainer(GetType(System.Web.UI.MasterPage))> _
        Public Overridable Property Template_mainContent() As System.Web.UI.ITemplate
            Get
                Return Me.__Template_mainContent
            End Get
            Set(ByVal value As System.Web.UI.ITemplate)
                Me.__Template_mainContent = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control2() As System.Web.UI.HtmlControls.HtmlTitle
            ' This title is only the default, and Page.Title on a content page needs this
            ' server-side head in order to replace it.
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTitle()
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Untitled Page"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As System.Web.UI.HtmlControls.HtmlLink
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlLink()
            ' The href is absolute and rooted at /velveRia and is written out unchanged, so it
            ' resolves only when the site is served under that path.
            ctrl.Href = "/velveRia/App_Themes/system.css"
            ' HtmlLink exposes only Href as a typed property, so rel and type are set as plain
            ' attributes.
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As System.Web.UI.HtmlControls.HtmlLink
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlLink()
            ctrl.Href = "/velveRia/App_Themes/cpanel.css"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlHead1() As System.Web.UI.HtmlControls.HtmlHead
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlHead("head")
            ' The field is assigned before the children are added, so code that reads Head1 gets
            ' the same instance that is rendered.
            Me.Head1 = ctrl
            ctrl.ID = "Head1"
            ' The children are added as title, system.css, then cpanel.css, so for rules of equal
            ' specificity cpanel.css wins because it comes last.
            Dim title As System.Web.UI.HtmlControls.HtmlTitle = Me.__BuildControl__control2()
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(title)
            Dim systemLink As System.Web.UI.HtmlControls.HtmlLink = Me.__BuildControl__control3()
            parser.AddParsedSubObject(systemLink)
            Dim panelLink As System.Web.UI.HtmlControls.HtmlLink = Me.__BuildControl__control4()
            parser.AddParsedSubObject(panelLink)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlphdCurrentTime() As System.Web.UI.WebControls.PlaceHolder
            Dim ctrl As New System.Web.UI.WebControls.PlaceHolder()
            ' Nothing is added to the placeholder here, so it renders nothing unless code adds
            ' controls to phdCurrentTime at run time.
            Me.phdCurrentTime = ctrl
            ctrl.ID = "phdCurrentTime"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblUser() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            Me.lblUser = ctrl
            ' The skin comes from the page's theme and is applied before the ID is set, so
            ' properties set later in code still override it.
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "lblUser"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlheadContent() As System.Web.UI.WebControls.ContentPlaceHolder
            Dim ctrl As New System.Web.UI.WebControls.ContentPlaceHolder()
            Me.headContent = ctrl
            ctrl.ID = "headContent"
            ' The lookup is skipped when no content page has supplied templates, and the
            ' property's current value is used as it stands.
            If Me.ContentTemplates IsNot Nothing Then
                ' A missing key yields Nothing and clears any earlier value. For example, the
                ' Setups Default page registers only "mainContent", so on that page this
                ' placeholder falls to the whitespace branch.
                Me.__Template_headContent = CType(Me.ContentTemplates("headContent"), System.Web.UI.ITemplate)
            End If
            If Me.__Template_headContent IsNot Nothing Then
                ' InstantiateIn builds the content page's controls as children of this
                ' placeholder, so they render where the placeholder sits in the form.
                Me.__Template_headContent.InstantiateIn(ctrl)
            Else
                Dim parser As System.Web.UI.IParserAccessor = ctrl
                ' The default content is whitespace only, so a page without a head template adds
                ' no visible output here.
                parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            End If
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlmainContent() As System.Web.UI.WebControls.ContentPlaceHolder
            Dim ctrl As New System.Web.UI.WebControls.ContentPlaceHolder()
            Me.mainContent = ctrl
            ctrl.ID = "mainContent"
            If Me.ContentTemplates IsNot Nothing Then
                ' This follows the same rule as headContent: a missing "mainContent" key clears
                ' the field, and the placeholder shows only whitespace.
                Me.__Template_mainContent = CType(Me.ContentTemplates("mainContent"), System.Web.UI.ITemplate)
            End If
            If Me.__Template_mainContent IsNot Nothing Then
                Me.__Template_mainContent.InstantiateIn(ctrl)
            Else
                Dim parser As System.Web.UI.IParserAccessor = ctrl
                parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                "))
            End If
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlForm()
            Me.form1 = ctrl
            ctrl.ID = "form1"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The leftcolumn and nested divs opened here are closed by later literals and resource
            ' slices, so any change to one must keep the tags balanced.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & vbTab & vbTab & "<div id=""leftcolumn"">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & "<div class=""module_menu"">" & vbCrLf & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "            "))
            Dim currentTime As System.Web.UI.WebControls.PlaceHolder = Me.__BuildControlphdCurrentTime()
            parser.AddParsedSubObject(currentTime)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(53862, 1318, True))
            ' The menu is a fixed string that does not depend on AdminSiteMap, so adding or
            ' renaming a page means editing this markup by hand.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<ul class=""menu"">" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Default.aspx"">Home</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Classes/Default.aspx"">Classes</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Classes/AssesHist.aspx"">Asses Hist</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Classes/Assessment.aspx"">Assessment</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Classes/AssessmentMain.aspx"">Assessment Main</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Classes/AutoAssessment.aspx"">Auto Assessment</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Classes/AutoAssignClass.aspx"">Auto Assign Class</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Classes/AutoMain.aspx"">Auto Main</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Classes/ClassDetails.aspx"">Class Details</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Classes/ClassList.aspx"">Class List</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Classes/ClassStructure.aspx"">Class Structure</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Classes/ConfirmedAssessments.aspx"">Confirmed Assessments</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Classes/Default2.aspx"">Default2</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Classes/Default3.aspx"">Default3</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Classes/DownloadAssTemplate.aspx"">Download Ass Template</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Classes/Search.aspx"">Search</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Classes/StdExempt.aspx"">Std Exempt</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/GenExams/Default.aspx"">Gen Exams</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/GenExams/Download.aspx"">Download</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/GenExams/GenReport.aspx"">Gen Report</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/GenExams/upload.aspx"">Upload</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Reports/Default.aspx"">Reports</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Setups/Default.aspx"">Setups</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Setups/Deno.aspx"">Deno</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Setups/ExternalExt.aspx"">External Ext</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Setups/GenExam.aspx"">Gen Exam</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Setups/GenTitle.aspx"">Gen Title</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Setups/NextTermBegins.aspx"">Next Term Begins</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Setups/Positions.aspx"">Positions</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Setups/Religions.aspx"">Religions</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Setups/Tit.aspx"">Tit</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Students/Default.aspx"">Students</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Students/Add.aspx"">Add</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Students/Attendance.aspx"">Attendance</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Students/ChangeStatus.aspx"">Change Status</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Students/Del.aspx"">Del</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Students/Edit.aspx"">Edit</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Students/groupStatus.aspx"">Group Status</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Students/Search.aspx"">Search</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Teacher/Default.aspx"">Teacher</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Teacher/Add.aspx"">Add</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Teacher/Edit.aspx"">Edit</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Teacher/Positions.aspx"">Positions</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Teacher/RemStaff.aspx"">Rem Staff</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Teacher/Search.aspx"">Search</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myRecords/Teacher/TeacherAttendance.aspx"">Teacher Attendance</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myUsers/Default.aspx"">Change Password</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/iUserLog/iUsers/logOut.aspx"">Log Out</a></li>" &
                vbCrLf & "</ul>"))
            ' The user label sits between the menu and the next resource slice; it has no text
            ' here.
            Dim userLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblUser()
            parser.AddParsedSubObject(userLabel)
            ' This slice runs from 55180 to 55180 + 1124 = 56304, which is where the slice before
            ' mainContent begins.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(55180, 1124, True))
            ' The head placeholder sits inside the form in the body, so a content page's
            ' "headContent" template renders in the body and not in the HTML head.
            Dim headHolder As System.Web.UI.WebControls.ContentPlaceHolder = Me.__BuildControlheadContent()
            parser.AddParsedSubObject(headHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(56304, 382, True))
            Dim mainHolder As System.Web.UI.WebControls.ContentPlaceHolder = Me.__BuildControlmainContent()
            parser.AddParsedSubObject(mainHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(56686, 287, True))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlAdminSiteMap() As System.Web.UI.WebControls.SiteMapDataSource
            Dim ctrl As New System.Web.UI.WebControls.SiteMapDataSource()
            Me.AdminSiteMap = ctrl
            ctrl.ID = "AdminSiteMap"
            ' The name has to match a site map provider that is configured when the data source
            ' reads data; nothing in this file binds a control to it.
            ctrl.SiteMapProvider = "AdminProvider"
            ' Hiding the starting node makes the root's children the top-level items of any
            ' control bound to this source.
            ctrl.ShowStartingNode = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_irecord_master)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"" >" & vbCrLf))
            Dim head As System.Web.UI.HtmlControls.HtmlHead = Me.__BuildControlHead1()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(56973, 500, True))
            Dim form As System.Web.UI.HtmlControls.HtmlForm = Me.__BuildControlform1()
            parser.AddParsedSubObject(form)
            ' This footer markup closes the divs left open after the form, so it must stay in step
            ' with the resource slice added before the form.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "        <div id=""footer"">" & vbCrLf & vbTab & vbTab & vbTab & "<div id=""footer_hold"">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & " " & vbTab & "velveRia, System by <a href=""http://fabrikam.example/"" class=""sgfooter"" target=""_blank"">Fabrikam Software</a>" & vbCrLf & vbTab & vbTab & vbTab & "</div>" & vbCrLf & vbTab & "    </div>" & vbCrLf & "    </div>" & vbCrLf & vbTab))
            Dim siteMap As System.Web.UI.WebControls.SiteMapDataSource = Me.__BuildControlAdminSiteMap()
            ' A SiteMapDataSource renders no markup, so its position between the footer and the
            ' closing tags does not change the page output.
            parser.AddParsedSubObject(siteMap)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            ' The base class initializes first; only then are the resource pointer and the control
            ' tree set up.
            MyBase.FrameworkInitialize()
            ' This must come before __BuildControlTree, because every
            ' CreateResourceBasedLiteralControl call in the builders reads from this pointer.
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
