' Builds the administration master page's control tree: a doctype and html literal, a server head
' with a title and two stylesheets, a form holding the left column, a time placeholder, a fixed
' menu, a user label and two content placeholders, then a footer and a site map data source.
' FrameworkInitialize drives the work by setting the string resource pointer and then calling the
' tree builder. The tree builder calls one builder per control in render order. Each builder
' creates its control, stores it in the matching field the base class declares, sets its ID and
' returns it to be added to its parent. Content pages reach the two placeholders through templates
' looked up by name in ContentTemplates, while the two Shared fields are set once and shared by
' every instance.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Layout for administration pages: the head, a form holding the left column and the two
    ''' content placeholders, the footer, and the admin site map source.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class myadministrator_iadmin_master
        Inherits myAdministrator_iAdmin

        ''' <summary>
        ''' Holds the template for headContent. The tree build replaces it from ContentTemplates
        ''' whenever that collection exists, so a template given through the property setter lasts
        ''' only when ContentTemplates is Nothing.
        ''' </summary>
        Private __Template_headContent As ITemplate
        Private __Template_mainContent As ITemplate
        ''' <summary>
        ''' Shared across all instances, so only the first constructed instance runs the one-time
        ''' block.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object

        <DebuggerNonUserCode()> _
        Public Sub New()
            ' Relative URLs in this master, such as the stylesheet hrefs below, resolve against
            ' this path.
            Me.AppRelativeVirtualPath = "~/myAdministrator/iAdmin.master"
            ' The string resource is read once per type and shared by every later instance.
            If Not __initialized Then
                __stringResource = Nothing
                __initialized = True
            End If
            ' Content pages are checked against these lower-cased names. Content for any other
            ' placeholder name is rejected.
            ContentPlaceHolders.Add("headcontent")
            ' Each instance fills its own ContentPlaceHolders list, so both names are added on
            ' every construction.
            ContentPlaceHolders.Add("maincontent")
        End Sub

        ''' <summary>
        ''' A Single instance lets controls inside the content be reached directly as fields.
        ''' </summary>
        <TemplateInstanceAttribute(TemplateInstance.Single)> _
        <TemplateContainer(GetType(MasterPage))> _
        Public Overridable Property Template_headContent() As ITemplate
            Get
                Return __Template_headContent
            End Get
            Set(ByVal value As ITemplate)
                __Template_headContent = value
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as Template_headContent, for the mainContent placeholder.
        ''' </summary>
        <TemplateInstanceAttribute(TemplateInstance.Single)> _
        <TemplateContainer(GetType(MasterPage))> _
        Public Overridable Property Template_mainContent() As ITemplate
            Get
                Return __Template_mainContent
            End Get
            Set(ByVal value As ITemplate)
                __Template_mainContent = value
            End Set
        End Property

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control2() As HtmlTitle
            Dim pageTitle As New HtmlTitle()
            ' Adding children through IParserAccessor treats them as if they had been parsed from
            ' markup.
            Dim parser As IParserAccessor = pageTitle
            ' Default title. A page that sets its Title replaces it.
            parser.AddParsedSubObject(New LiteralControl("Untitled Page"))
            Return pageTitle
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As HtmlLink
            Dim link As New HtmlLink()
            ' Relative links are resolved against the master's folder, ~/myAdministrator. The
            ' stylesheet therefore comes from ~/App_Themes whichever page uses this master.
            link.Href = "../App_Themes/system.css"
            ' HtmlLink offers no typed properties for rel and type, so they go through
            ' IAttributeAccessor and render as written.
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            ' Added after system.css, so its rules win where both have equal specificity.
            link.Href = "../App_Themes/cpanel.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlHead1() As HtmlHead
            ' The constructor argument is the tag name the control renders.
            Dim head As New HtmlHead("head")
            ' The field is set so that code-behind can reach the head control.
            Head1 = head
            head.ID = "Head1"
            ' Children render in the order they are added, so the head holds the title, then
            ' system.css, then cpanel.css.
            Dim pageTitle As HtmlTitle = __BuildControl__control2()
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(pageTitle)
            Dim systemLink As HtmlLink = __BuildControl__control3()
            parser.AddParsedSubObject(systemLink)
            Dim panelLink As HtmlLink = __BuildControl__control4()
            ' Swapping these two calls would swap which stylesheet wins on equal-specificity
            ' rules.
            parser.AddParsedSubObject(panelLink)
            Return head
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlphdCurrentTime() As PlaceHolder
            ' A PlaceHolder renders no tag of its own. It outputs only what other code adds to it,
            ' and nothing when empty.
            Dim holder As New PlaceHolder()
            phdCurrentTime = holder
            holder.ID = "phdCurrentTime"
            Return holder
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControllblUser() As Label
            Dim userLabel As New Label()
            ' The field is assigned before the skin is applied, so code-behind sees the same
            ' instance that renders.
            lblUser = userLabel
            ' The skin is applied before ID and other properties are set, so values set afterwards
            ' override the theme.
            userLabel.ApplyStyleSheetSkin(Me.Page)
            userLabel.ID = "lblUser"
            Return userLabel
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlheadContent() As ContentPlaceHolder
            ' The field is set before the template is instantiated, so it refers to the
            ' placeholder that receives the content.
            Dim holder As New ContentPlaceHolder()
            headContent = holder
            holder.ID = "headContent"
            ' The template supplied by the content page under this key fills the placeholder.
            ' Without one, it renders only whitespace.
            If ContentTemplates IsNot Nothing Then
                ' A content page that supplies no "headContent" template makes this lookup return
                ' Nothing, so the Else branch runs.
                __Template_headContent = CType(ContentTemplates("headContent"), ITemplate)
            End If
            If __Template_headContent IsNot Nothing Then
                __Template_headContent.InstantiateIn(holder)
            Else
                Dim parser As IParserAccessor = holder
                parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            End If
            Return holder
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlmainContent() As ContentPlaceHolder
            Dim holder As New ContentPlaceHolder()
            mainContent = holder
            holder.ID = "mainContent"
            If ContentTemplates IsNot Nothing Then
                ' As with headContent, a missing "mainContent" entry yields Nothing and the
                ' placeholder falls back to whitespace.
                __Template_mainContent = CType(ContentTemplates("mainContent"), ITemplate)
            End If
            If __Template_mainContent IsNot Nothing Then
                __Template_mainContent.InstantiateIn(holder)
            Else
                Dim parser As IParserAccessor = holder
                ' The fallback is whitespace only, so a page without main content shows an empty
                ' area rather than an error.
                parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            End If
            Return holder
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlform1() As HtmlForm
            Dim form As New HtmlForm()
            ' This is the single server form, so every control the content pages place in the two
            ' placeholders posts back through it.
            form1 = form
            form.ID = "form1"
            Dim parser As IParserAccessor = form
            ' Opens the left column's nested divs. Their closing tags come from the resource
            ' literals that follow.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & vbTab & vbTab & "<div id=""leftcolumn"">" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & "<div class=""module_menu"">" & vbCrLf & _
                vbTab & vbTab & vbTab & "        <div>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & "            "))
            ' Controls and literals are added in render order, so moving a call moves its output
            ' in the page.
            Dim timeHolder As PlaceHolder = __BuildControlphdCurrentTime()
            ' The placeholder renders right after the nested divs opened above, inside the left
            ' column.
            parser.AddParsedSubObject(timeHolder)
            ' The markup between controls is read from the shared string resource. That resource
            ' pointer must already be set, which FrameworkInitialize does first.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(176397, 1247, True))
            ' These hrefs are plain markup that ASP.NET writes unchanged. They are site-rooted
            ' paths and are not resolved against the master's folder the way the stylesheet hrefs
            ' are.
            parser.AddParsedSubObject(New LiteralControl("<ul class=""menu"">" &
                vbCrLf & "    <li><a href=""/velveRia/myAdministrator/Default.aspx"">Home</a></li>" &
                vbCrLf & "    <li>School" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/School/SchInfo.aspx"">Sch Info</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myAdministrator/Setups/Default.aspx"">Setups</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/Academic_Remarks.aspx"">Academic Remarks</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/AssignHome.aspx"">Assign Home</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/AssignSubjects.aspx"">Assign Subjects</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/AutoAssignSubj.aspx"">Auto Assign Subj</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/Behavioral_rmks.aspx"">Behavioral rmks</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/Cities.aspx"">Cities</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/Class.aspx"">Class</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/ClassCats.aspx"">Class Cats</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/ClassGroup.aspx"">Class Group</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/Classrooms.aspx"">Classrooms</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/ClassSubjectMatch.aspx"">Class Subject Match</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/CorrectFinErrors.aspx"">Correct Fin Errors</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/Courses.aspx"">Courses</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/Dorm.aspx"">Dorm</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/Exam.aspx"">Exam</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/Fees.aspx"">Fees</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/FeesItems.aspx"">Fees Items</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/GradingSys.aspx"">Grading Sys</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/IDForm.aspx"">IDForm</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/IDFormStd.aspx"">IDForm Std</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/Lang.aspx"">Lang</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/Level.aspx"">Level</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/PaymentSettings.aspx"">Payment Settings</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/PaymentTypes.aspx"">Payment Types</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/Permit.aspx"">Permit</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/Program.aspx"">Program</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/Remarks.aspx"">Remarks</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/Scholarships.aspx"">Scholarships</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/schPeriods.aspx"">Sch Periods</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/SchShipWaivings.aspx"">Sch Ship Waivings</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/ScoreType.aspx"">Score Type</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/SetFees.aspx"">Set Fees</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/Signatures.aspx"">Signatures</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/StudentRptPic.aspx"">Student Rpt Pic</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/StudentStatusSetup.aspx"">Student Status Setup</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/SubCat.aspx"">Sub Cat</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/Subjects.aspx"">Subjects</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/TermRep.aspx"">Term Rep</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Setups/Terms.aspx"">Terms</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myAdministrator/Tools/Default.aspx"">Tools</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Tools/Imports/Class.aspx"">Class</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Tools/Imports/Guard.aspx"">Guard</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Tools/Imports/Students.aspx"">Students</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myAdministrator/Users/Default.aspx"">Users</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Users/Add.aspx"">Add</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Users/locked.aspx"">Locked</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Users/Search.aspx"">Search</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Users/UserPrints.aspx"">User Prints</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Users/View.aspx"">View</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Users/ViewParents.aspx"">View Parents</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Users/ManAccounts/Staff.aspx"">Staff</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myAdministrator/Users/ManAccounts/Students.aspx"">Students</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myUsers/Default.aspx"">Change Password</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/iUserLog/iUsers/logOut.aspx"">Log Out</a></li>" &
                vbCrLf & "</ul>"))
            ' The user label renders directly after the menu's closing ul.
            Dim userLabel As Label = __BuildControllblUser()
            parser.AddParsedSubObject(userLabel)
            ' Each resource literal copies one slice of the string resource, given as offset and
            ' length, with True marking it as ASCII-only. The slices run back to back: 176397 +
            ' 1247 = 177644, then 177644 + 1124 = 178768, 178768 + 382 = 179150, 179150 + 287 =
            ' 179437, and 179437 + 506 = 179943. Changing one length without moving the later
            ' offsets would cut or repeat markup.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(177644, 1124, True))
            ' Placing headContent inside form1 means head-section content from a page renders in
            ' the body area, not in the HTML head.
            Dim headHolder As ContentPlaceHolder = __BuildControlheadContent()
            parser.AddParsedSubObject(headHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(178768, 382, True))
            ' The mainContent placeholder follows the resource markup between the two
            ' placeholders, so its content renders after headContent.
            Dim mainHolder As ContentPlaceHolder = __BuildControlmainContent()
            parser.AddParsedSubObject(mainHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(179150, 287, True))
            ' The form returns with its whole subtree built. The caller adds it to the page only
            ' after the head and one resource slice.
            Return form
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlAdminSiteMap() As SiteMapDataSource
            ' The data source is stored in the AdminSiteMap field, so code-behind can reach it.
            Dim dataSource As New SiteMapDataSource()
            AdminSiteMap = dataSource
            dataSource.ID = "AdminSiteMap"
            ' The provider named AdminProvider must exist in the site map configuration, or
            ' binding to this source fails.
            dataSource.SiteMapProvider = "AdminProvider"
            ' The root node is hidden, so its children appear as the top level of any bound menu.
            dataSource.ShowStartingNode = False
            ' The source starts empty and supplies nodes only to controls bound to it.
            Return dataSource
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_iadmin_master)
            ' The master itself is the root, so these literals and controls form the top level of
            ' the rendered page.
            Dim parser As IParserAccessor = __ctrl
            ' The XHTML 1.0 Transitional doctype puts browsers in standards mode for this layout.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & _
                "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & _
                "<html xmlns=""http://www.w3.org/1999/xhtml"" >" & vbCrLf))
            ' The server HtmlHead becomes Page.Header, which Page.Title and theme stylesheet links
            ' need. Without a server head, setting the title fails.
            Dim head As HtmlHead = __BuildControlHead1()
            parser.AddParsedSubObject(head)
            ' This slice starts where the form's last slice ends (179150 + 287 = 179437), yet it
            ' renders between the head and the form.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(179437, 506, True))
            Dim form As HtmlForm = __BuildControlform1()
            ' The form follows the head and the resource markup. Adding a second HtmlForm here
            ' would break the one-server-form rule.
            parser.AddParsedSubObject(form)
            ' The footer markup is fixed text. Its vendor link opens in a new window through
            ' target="_blank".
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & _
                "        <div id=""footer"">" & vbCrLf & _
                vbTab & vbTab & vbTab & "<div id=""footer_hold"">" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & " " & vbTab & "velveRia, System by <a href=""http://www.vendor.example/"" class=""sgfooter"" target=""_blank"">Example Vendor Ltd</a>" & vbCrLf & _
                vbTab & vbTab & vbTab & "</div>" & vbCrLf & _
                vbTab & "</div>" & vbCrLf & _
                "    </div>" & vbCrLf & vbTab))
            ' The data source renders no markup of its own. Controls refer to it by the ID
            ' AdminSiteMap.
            Dim dataSource As SiteMapDataSource = __BuildControlAdminSiteMap()
            ' The data source adds no markup, so its place between the footer and the closing tags
            ' does not change the page output.
            parser.AddParsedSubObject(dataSource)
            ' The closing body and html tags must stay last so that every earlier control renders
            ' inside them.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first so the master is ready before this class adds its
            ' own children.
            MyBase.FrameworkInitialize()
            ' The resource pointer is set before the tree is built, because the resource literals
            ' read from it.
            Me.SetStringResourcePointer(__stringResource, 0)
            ' The tree is built during framework initialization, before later page events, so the
            ' fields set by the builders are available to code-behind when those events run.
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
