' Builds the shared layout for the library pages. It produces a doctype, a server head with a
' default title and two stylesheet links, and a server form holding an empty time placeholder, a
' fixed navigation menu, the user label and two content placeholders. FrameworkInitialize sets the
' shared string resource pointer and then builds the tree, whose static markup mixes inline
' literals with resource-based chunks read by offset and length. Each placeholder builder looks up
' its template in ContentTemplates, which a content page such as FindMem fills through
' AddContentTemplate, and either instantiates that template inside the placeholder or falls back
' to whitespace. In every builder, the order of AddParsedSubObject calls is the order of the
' rendered HTML.
Option Strict On
Option Explicit On

Namespace ASP
    ''' <summary>
    ''' This class extends the code-behind master and builds its control tree; the shared fields
    ''' belong to the type, so every instance reuses one string resource.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()> _
    Public Class mylibrary_lib_master
        Inherits Global.myLibrary_Lib

        ''' <summary>
        ''' Holds this instance's headContent template. The placeholder builder overwrites it from
        ''' ContentTemplates whenever that collection exists, and it stays Nothing when the content
        ''' page supplied no such entry.
        ''' </summary>
        Private __Template_headContent As Global.System.Web.UI.ITemplate

        Private __Template_mainContent As Global.System.Web.UI.ITemplate

        ''' <summary>
        ''' Shared by all instances. The first constructor run sets it, and later constructors skip
        ''' the initialization block.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Passed to SetStringResourcePointer in FrameworkInitialize, and every resource-based
        ''' literal in the tree reads its markup through that pointer.
        ''' </summary>
        Private Shared __stringResource As Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            ' Relative links such as the stylesheet hrefs are resolved against this path's folder,
            ' so "../App_Themes" points at the application root.
            Me.AppRelativeVirtualPath = "~/myLibrary/Lib.master"
            ' The string resource is read by the first instance only and kept in the shared field
            ' for all later requests.
            If Not Global.ASP.mylibrary_lib_master.__initialized Then
                Global.ASP.mylibrary_lib_master.__stringResource = Nothing
                Global.ASP.mylibrary_lib_master.__initialized = True
            End If
            ' Content pages can fill only the placeholders registered here; the names are stored
            ' in lower case.
            Me.ContentPlaceHolders.Add("headcontent")
            ' These names correspond to the placeholder IDs headContent and mainContent set below
            ' and to the keys FindMem passes to AddContentTemplate.
            Me.ContentPlaceHolders.Add("maincontent")
        End Sub

        ''' <summary>
        ''' A single-instance template lets controls placed inside this content be reached as fields
        ''' of the page.
        ''' </summary>
        <Global.System.Web.UI.TemplateContainerAttribute(GetType(Global.System.Web.UI.MasterPage)), _
         Global.System.Web.UI.TemplateInstanceAttribute(Global.System.Web.UI.TemplateInstance.[Single])> _
        Public Overridable Property Template_headContent() As Global.System.Web.UI.ITemplate
            Get
                Return Me.__Template_headContent
            End Get
            Set(value As Global.System.Web.UI.ITemplate)
                Me.__Template_headContent = value
            End Set
        End Property

        ''' <summary>
        ''' Follows the same pattern as Template_headContent, for the mainContent placeholder. A
        ''' value assigned through this setter survives the build only when ContentTemplates is
        ''' Nothing.
        ''' </summary>
        <Global.System.Web.UI.TemplateContainerAttribute(GetType(Global.System.Web.UI.MasterPage)), _
         Global.System.Web.UI.TemplateInstanceAttribute(Global.System.Web.UI.TemplateInstance.[Single])> _
        Public Overridable Property Template_mainContent() As Global.System.Web.UI.ITemplate
            Get
                Return Me.__Template_mainContent
            End Get
            Set(value As Global.System.Web.UI.ITemplate)
                Me.__Template_mainContent = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control2() As Global.System.Web.UI.HtmlControls.HtmlTitle
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTitle
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTitle
            Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
            ' This is only the default title; the page can replace it through Page.Title.
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Untitled Page"))
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control3() As Global.System.Web.UI.HtmlControls.HtmlLink
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlLink
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlLink
            __ctrl.Href = "../App_Themes/system.css"
            ' HtmlLink exposes only Href, so rel and type are written as plain attributes.
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        ''' <summary>
        ''' Identical to __BuildControl__control3 except for the href.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control4() As Global.System.Web.UI.HtmlControls.HtmlLink
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlLink
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlLink
            __ctrl.Href = "../App_Themes/cpanel.css"
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        ''' <summary>
        ''' The "head" argument is the element name rendered. Its children follow in the order
        ''' added: title, then system.css, then cpanel.css.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlHead1() As Global.System.Web.UI.HtmlControls.HtmlHead
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlHead
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlHead("head")
            ' The field is assigned before any children are added, so code-behind and the tree
            ' share one head control.
            Me.Head1 = __ctrl
            __ctrl.ID = "Head1"
            Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
            Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlTitle = Me.__BuildControl__control2
            __parser.AddParsedSubObject(__ctrl2)
            ' Children render in the order they are added, so cpanel.css comes after system.css
            ' and wins on equal selectors.
            Dim __ctrl3 As Global.System.Web.UI.HtmlControls.HtmlLink = Me.__BuildControl__control3
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As Global.System.Web.UI.HtmlControls.HtmlLink = Me.__BuildControl__control4
            __parser.AddParsedSubObject(__ctrl4)
            Return __ctrl
        End Function

        ''' <summary>
        ''' The placeholder is created empty, so it renders nothing unless controls are added to it
        ''' through the phdCurrentTime field.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlphdCurrentTime() As Global.System.Web.UI.WebControls.PlaceHolder
            Dim __ctrl As Global.System.Web.UI.WebControls.PlaceHolder
            __ctrl = New Global.System.Web.UI.WebControls.PlaceHolder
            Me.phdCurrentTime = __ctrl
            __ctrl.ID = "phdCurrentTime"
            Return __ctrl
        End Function

        ''' <summary>
        ''' No text is set here, so the label shows only what is later assigned to lblUser.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControllblUser() As Global.System.Web.UI.WebControls.Label
            Dim __ctrl As Global.System.Web.UI.WebControls.Label
            __ctrl = New Global.System.Web.UI.WebControls.Label
            Me.lblUser = __ctrl
            ' The style-sheet theme skin is applied first, so anything set afterwards, including
            ' the Page_Load text, overrides it.
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "lblUser"
            Return __ctrl
        End Function

        ''' <summary>
        ''' For FindMem, the registered headContent builder adds one line break, so this placeholder
        ''' ends up holding that literal. A content page with no headContent entry leaves the
        ''' template Nothing and gets the indentation literal instead.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlheadContent() As Global.System.Web.UI.WebControls.ContentPlaceHolder
            Dim __ctrl As Global.System.Web.UI.WebControls.ContentPlaceHolder
            __ctrl = New Global.System.Web.UI.WebControls.ContentPlaceHolder
            Me.headContent = __ctrl
            __ctrl.ID = "headContent"
            ' ContentTemplates is Nothing when no content page supplies templates; a content page
            ' that omits this placeholder also leaves the field Nothing.
            If (Not (Me.ContentTemplates) Is Nothing) Then
                ' The lookup uses the mixed-case key. If the page registered no such entry, the
                ' dictionary returns Nothing, which replaces any template assigned through the
                ' property.
                Me.__Template_headContent = CType(Me.ContentTemplates("headContent"), Global.System.Web.UI.ITemplate)
            End If
            ' Without a template, the placeholder renders only its default whitespace.
            If (Not (Me.__Template_headContent) Is Nothing) Then
                ' InstantiateIn runs the content page's builder with this placeholder as the
                ' container, so the controls that builder adds become children here.
                Me.__Template_headContent.InstantiateIn(__ctrl)
            Else
                Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
                __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))
            End If
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlmainContent() As Global.System.Web.UI.WebControls.ContentPlaceHolder
            Dim __ctrl As Global.System.Web.UI.WebControls.ContentPlaceHolder
            __ctrl = New Global.System.Web.UI.WebControls.ContentPlaceHolder
            Me.mainContent = __ctrl
            __ctrl.ID = "mainContent"
            If (Not (Me.ContentTemplates) Is Nothing) Then
                Me.__Template_mainContent = CType(Me.ContentTemplates("mainContent"), Global.System.Web.UI.ITemplate)
            End If
            If (Not (Me.__Template_mainContent) Is Nothing) Then
                ' For FindMem, this runs BuildMainContent and puts the MemberList grid under
                ' mainContent. Because this placeholder is built inside form1, the grid renders
                ' within the server form, which GridView checks for when it renders.
                Me.__Template_mainContent.InstantiateIn(__ctrl)
            Else
                Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
                __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                "))
            End If
            Return __ctrl
        End Function

        ''' <summary>
        ''' The menu column, the user label and both placeholders are children of this form. They
        ''' are added in render order, with inline and resource literals supplying the markup
        ''' between them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlform1() As Global.System.Web.UI.HtmlControls.HtmlForm
            Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlForm
            __ctrl = New Global.System.Web.UI.HtmlControls.HtmlForm
            Me.form1 = __ctrl
            __ctrl.ID = "form1"
            Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbTab & vbTab & vbTab & "<div id=""leftcolumn"">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & "<div class=""module_menu"">" & vbCrLf & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "            "))
            Dim __ctrl2 As Global.System.Web.UI.WebControls.PlaceHolder = Me.__BuildControlphdCurrentTime
            __parser.AddParsedSubObject(__ctrl2)
            ' The static markup between controls comes from the shared string resource,
            ' interleaved in document order; moving a control changes where the surrounding markup
            ' lands.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1628, 1207, True))
            ' The menu links are absolute paths under a fixed application root, unlike the
            ' relative stylesheet hrefs, so they do not depend on the requesting page's folder.
            ' Renaming or moving a page means editing this literal.
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<ul class=""menu"">" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Default.aspx"">Home</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Cataloging/Default.aspx"">Cataloging</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myLibrary/Cataloging/Biblio_Add.aspx"">Biblio Add</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myLibrary/Cataloging/copSearch.aspx"">Cop Search</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myLibrary/Cataloging/SearchBib.aspx"">Search Bib</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myLibrary/Cataloging/ViewBib.aspx"">View Bib</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Circulation/Default.aspx"">Circulation</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myLibrary/Circulation/CheckIn.aspx"">Check In</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myLibrary/Circulation/FindMem.aspx"">Find Mem</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myLibrary/Circulation/Member.aspx"">Member</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myLibrary/Circulation/SearchMem.aspx"">Search Mem</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myLibrary/Circulation/SyncMember.aspx"">Sync Member</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Reports/Default.aspx"">Reports</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Setups/Default.aspx"">Setups</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myLibrary/Setups/BLen.aspx"">BLen</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myLibrary/Setups/CheckoutPriv_List.aspx"">Checkout Priv List</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myLibrary/Setups/Collections.aspx"">Collections</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myLibrary/Setups/Libraries.aspx"">Libraries</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myLibrary/Setups/LibSetup.aspx"">Lib Setup</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myLibrary/Setups/MediaType.aspx"">Media Type</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myLibrary/Setups/MemberTypes.aspx"">Member Types</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Users/Default.aspx"">Users</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myLibrary/Users/Add.aspx"">Add</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myLibrary/Users/ViewUser.aspx"">View User</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myUsers/Default.aspx"">Change Password</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/iUserLog/iUsers/logOut.aspx"">Log Out</a></li>" &
                vbCrLf & "</ul>"))
            ' Added right after the menu list and before the next resource chunk, so the user name
            ' renders between them.
            Dim __ctrl3 As Global.System.Web.UI.WebControls.Label = Me.__BuildControllblUser
            __parser.AddParsedSubObject(__ctrl3)
            ' The form's resource chunks are contiguous: 1628+1207=2835, 2835+1124=3959,
            ' 3959+382=4341, and 4341+287=4628, which is where the tree-level chunk begins. Each
            ' chunk starts where the previous one ends.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2835, 1124, True))
            Dim __ctrl4 As Global.System.Web.UI.WebControls.ContentPlaceHolder = Me.__BuildControlheadContent
            __parser.AddParsedSubObject(__ctrl4)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3959, 382, True))
            Dim __ctrl5 As Global.System.Web.UI.WebControls.ContentPlaceHolder = Me.__BuildControlmainContent
            __parser.AddParsedSubObject(__ctrl5)
            ' The last child of the form is this chunk after mainContent, which ends at offset
            ' 4628.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4341, 287, True))
            Return __ctrl
        End Function

        ''' <summary>
        ''' Top-level order is the doctype and opening html tag, the head, one resource chunk of
        ''' length 500 starting at 4628, the form, and a closing literal. The head has to come
        ''' before the body markup for the document to render in the right order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControlTree(ByVal __ctrl As Global.ASP.mylibrary_lib_master)
            Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"" >" & vbCrLf))
            Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlHead = Me.__BuildControlHead1
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4628, 500, True))
            Dim __ctrl3 As Global.System.Web.UI.HtmlControls.HtmlForm = Me.__BuildControlform1
            __parser.AddParsedSubObject(__ctrl3)
            ' This literal ends with the closing body and html tags, so anything added to the tree
            ' after it would render outside the document.
            __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "        <div id=""footer"">" & vbCrLf & vbTab & vbTab & vbTab & "<div id=""footer_hold"">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & " " & vbTab & "velveRia, System by <a href=""http://valbetogh.example/"" class=""sgfooter"" target=""_blank"">Valbeto (GH) Systems</a>" & vbCrLf & vbTab & vbTab & vbTab & "</div>" & vbCrLf & vbTab & "</div>" & vbCrLf & "    </div>" & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Unlike FindMem's override, this one adds no file dependencies and does not call
        ''' Request.ValidateInput; it only sets the pointer and builds the tree.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub FrameworkInitialize()
            ' The base call must run first so the framework is ready before the tree is built.
            MyBase.FrameworkInitialize()
            ' This must come before the tree is built, because every resource-based literal reads
            ' from this pointer.
            Me.SetStringResourcePointer(Global.ASP.mylibrary_lib_master.__stringResource, 0)
            ' ContentTemplates must already hold the content page's templates when this runs,
            ' because the placeholder builders read them during this build rather than later.
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
