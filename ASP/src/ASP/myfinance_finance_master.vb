' Builds the control tree of a master page for the finance area: a head with a title and two
' stylesheets, then a form with a side menu, a time placeholder, a user label and two content
' slots. FrameworkInitialize drives construction. It first sets the shared string-resource
' pointer, then calls __BuildControlTree, which calls each __BuildControl* function in document
' order and appends the result to its parent. Resource-based literals read their markup through
' that pointer, so it must be set before any builder runs. Content pages fill the headContent and
' mainContent slots through templates.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfinance_finance_master
        Inherits myFinance_Finance

        ''' <summary>
        ''' Filled either through the property below or from the content page's ContentTemplates
        ''' when the slot is built; Nothing means the slot renders only its default whitespace.
        ''' </summary>
        Private __Template_headContent As System.Web.UI.ITemplate
        Private __Template_mainContent As System.Web.UI.ITemplate
        ''' <summary>
        ''' Shared across all instances, so the one-time setup in the constructor runs only for the
        ''' first master created in the application domain.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Passed to SetStringResourcePointer; every CreateResourceBasedLiteralControl call in this
        ''' class reads its text through it.
        ''' </summary>
        Private Shared __stringResource As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' Content pages refer to this same path through MasterPageFile, as the Other Payments
            ' default page does.
            Me.AppRelativeVirtualPath = "~/myFinance/Finance.master"
            If Not __initialized Then
                __stringResource = Nothing
                __initialized = True
            End If
            ' These two names declare the slots a content page may fill; the builders below look
            ' up templates under headContent and mainContent.
            Me.ContentPlaceHolders.Add("headcontent")
            Me.ContentPlaceHolders.Add("maincontent")
        End Sub

        ''' <summary>
        ''' Single instance means the template is instantiated once, so the controls it creates are
        ''' reachable as ordinary members of the page.
        ''' </summary>
        <System.Web.UI.TemplateContainer(GetType(System.Web.UI.MasterPage))>
        <System.Web.UI.TemplateInstance(System.Web.UI.TemplateInstance.Single)>
        Public Overridable Property Template_headContent() As System.Web.UI.ITemplate
            Get
                Return __Template_headContent
            End Get
            Set(ByVal value As System.Web.UI.ITemplate)
                __Template_headContent = value
            End Set
        End Property

        ''' <summary>
        ''' Same contract as Template_headContent, for the main body slot.
        ''' </summary>
        <System.Web.UI.TemplateContainer(GetType(System.Web.UI.MasterPage))>
        <System.Web.UI.TemplateInstance(System.Web.UI.TemplateInstance.Single)>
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
            Dim title As New System.Web.UI.HtmlControls.HtmlTitle()
            Dim parser As System.Web.UI.IParserAccessor = title
            ' The literal is a fixed default, so every page using this master renders this title
            ' unless the page sets its own; the Other Payments page sets the same text.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Untitled Page"))
            Return title
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.HtmlControls.HtmlLink
            Dim link As New System.Web.UI.HtmlControls.HtmlLink()
            ' The system sheet is added before the panel sheet, so on equal specificity the panel
            ' rules win.
            link.Href = "../App_Themes/system.css"
            CType(link, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        ''' <summary>
        ''' Identical to the builder above except for the stylesheet path.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.HtmlControls.HtmlLink
            Dim link As New System.Web.UI.HtmlControls.HtmlLink()
            link.Href = "../App_Themes/cpanel.css"
            CType(link, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As System.Web.UI.HtmlControls.HtmlHead
            Dim head As New System.Web.UI.HtmlControls.HtmlHead("head")
            ' Assigned before children are added so the Head1 member is usable as soon as the head
            ' exists.
            Me.Head1 = head
            head.ID = "Head1"
            ' Children are added in order title, system.css, cpanel.css, which fixes their order
            ' in the rendered head.
            Dim title As System.Web.UI.HtmlControls.HtmlTitle = __BuildControl__control2()
            Dim parser As System.Web.UI.IParserAccessor = head
            parser.AddParsedSubObject(title)
            Dim systemLink As System.Web.UI.HtmlControls.HtmlLink = __BuildControl__control3()
            parser.AddParsedSubObject(systemLink)
            Dim panelLink As System.Web.UI.HtmlControls.HtmlLink = __BuildControl__control4()
            parser.AddParsedSubObject(panelLink)
            Return head
        End Function

        ''' <summary>
        ''' Empty at build time; whatever goes into phdCurrentTime must be added later through the
        ''' phdCurrentTime member.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlphdCurrentTime() As System.Web.UI.WebControls.PlaceHolder
            Dim holder As New System.Web.UI.WebControls.PlaceHolder()
            Me.phdCurrentTime = holder
            holder.ID = "phdCurrentTime"
            Return holder
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblUser() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblUser = label
            ' Applies the skin from the page's stylesheet theme before the ID is set and before
            ' the label joins the tree.
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "lblUser"
            Return label
        End Function

        ''' <summary>
        ''' Chooses the slot's contents: a template from the content page if one exists, otherwise a
        ''' default whitespace literal.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlheadContent() As System.Web.UI.WebControls.ContentPlaceHolder
            Dim holder As New System.Web.UI.WebControls.ContentPlaceHolder()
            Me.headContent = holder
            holder.ID = "headContent"
            If Me.ContentTemplates IsNot Nothing Then
                ' Overwrites any template previously assigned through Template_headContent
                ' whenever the content page supplied a template dictionary.
                __Template_headContent = CType(Me.ContentTemplates("headContent"), System.Web.UI.ITemplate)
            End If
            If __Template_headContent IsNot Nothing Then
                ' The template's controls become children of the holder, so they render at this
                ' point in the form.
                __Template_headContent.InstantiateIn(holder)
            Else
                Dim parser As System.Web.UI.IParserAccessor = holder
                ' Fallback content: a line break plus indentation. For example, the Other Payments
                ' default page registers only mainContent, so it gets no headContent template and
                ' this slot renders just this whitespace.
                parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            End If
            Return holder
        End Function

        ''' <summary>
        ''' Same selection rule as headContent. For the Other Payments default page, the mainContent
        ''' template is BuildControlContent1, so its resource literal and actions list render here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlmainContent() As System.Web.UI.WebControls.ContentPlaceHolder
            Dim holder As New System.Web.UI.WebControls.ContentPlaceHolder()
            Me.mainContent = holder
            holder.ID = "mainContent"
            If Me.ContentTemplates IsNot Nothing Then
                __Template_mainContent = CType(Me.ContentTemplates("mainContent"), System.Web.UI.ITemplate)
            End If
            If __Template_mainContent IsNot Nothing Then
                __Template_mainContent.InstantiateIn(holder)
            Else
                Dim parser As System.Web.UI.IParserAccessor = holder
                parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                "))
            End If
            Return holder
        End Function

        ''' <summary>
        ''' The form wraps the whole visible layout. Its children are added strictly in sequence,
        ''' and that sequence is the rendered HTML order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
            Dim form As New System.Web.UI.HtmlControls.HtmlForm()
            Me.form1 = form
            form.ID = "form1"
            Dim parser As System.Web.UI.IParserAccessor = form
            ' Opens the left column and its nested menu divs; the matching close tags come from
            ' the resource-based literals added after it.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & vbTab & vbTab & "<div id=""leftcolumn"">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & "<div class=""module_menu"">" & vbCrLf & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "            "))
            Dim timeHolder As System.Web.UI.WebControls.PlaceHolder = __BuildControlphdCurrentTime()
            parser.AddParsedSubObject(timeHolder)
            ' Text comes from the string resource set via the pointer set in FrameworkInitialize,
            ' not from an inline string.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(62342, 1316, True))
            ' Menu links are absolute paths written into the markup, unlike the relative
            ' stylesheet links in the head. The Users entry has no link of its own, only a
            ' submenu.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<ul class=""menu"">" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Default.aspx"">Home</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/PayFees.aspx"">Pay Fees</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Expenses/Default.aspx"">Expenses</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Expenses/NewExpense.aspx"">New Expense</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Expenses/RevExp.aspx"">Rev Exp</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/OtherPayments/Default.aspx"">Other Payments</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/OtherPayments/OtherPayments.aspx"">Other Payments</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Reports/Default.aspx"">Reports</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Setups/Default.aspx"">Setups</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Setups/BalFWD.aspx"">Bal FWD</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Setups/Banks.aspx"">Banks</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Setups/BillInfo.aspx"">Bill Info</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Setups/CorrectFinErrors.aspx"">Correct Fin Errors</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Setups/ExpenseTypes.aspx"">Expense Types</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Setups/ExpFeesMap.aspx"">Exp Fees Map</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Setups/Fees.aspx"">Fees</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Setups/FeesItems.aspx"">Fees Items</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Setups/FeSetup.aspx"">Fe Setup</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Setups/FinSignatures.aspx"">Fin Signatures</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Setups/PaymentSettings.aspx"">Payment Settings</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Setups/PaymentTypes.aspx"">Payment Types</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Setups/Permit.aspx"">Permit</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Setups/Scholarships.aspx"">Scholarships</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Setups/SchShipWaivings.aspx"">Sch Ship Waivings</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Setups/SetFees.aspx"">Set Fees</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Students/Default.aspx"">Students</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Students/BalanceDetails.aspx"">Balance Details</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Students/CheckBalance.aspx"">Check Balance</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Students/GroupAdditionalBill.aspx"">Group Additional Bill</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Students/impBalance.aspx"">Imp Balance</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Students/PayFees.aspx"">Pay Fees</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Students/ReprintReceipt.aspx"">Reprint Receipt</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Students/ReversePmt.aspx"">Reverse Pmt</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Students/Scholarsp.aspx"">Scholarsp</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Students/Search.aspx"">Search</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Students/StudentBills.aspx"">Student Bills</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Students/ValidatePermit.aspx"">Validate Permit</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li>Users" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myFinance/Users/View.aspx"">View</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myUsers/Default.aspx"">Change Password</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/iUserLog/iUsers/logOut.aspx"">Log Out</a></li>" &
                vbCrLf & "</ul>"))
            ' The user label sits after the menu and before the content slots, so it renders in
            ' the side column area.
            Dim userLabel As System.Web.UI.WebControls.Label = __BuildControllblUser()
            parser.AddParsedSubObject(userLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(63658, 1124, True))
            ' headContent is placed inside the form, after the menu markup rather than in the HTML
            ' head, so head templates render in the body.
            Dim headHolder As System.Web.UI.WebControls.ContentPlaceHolder = __BuildControlheadContent()
            parser.AddParsedSubObject(headHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(64782, 382, True))
            ' The main slot follows the head slot, separated by another resource literal.
            Dim mainHolder As System.Web.UI.WebControls.ContentPlaceHolder = __BuildControlmainContent()
            parser.AddParsedSubObject(mainHolder)
            ' Last resource literal in the form; it closes markup opened earlier in the form.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(65164, 287, True))
            Return form
        End Function

        ''' <summary>
        ''' Takes the master itself as the parent, so every top-level literal and control becomes a
        ''' direct child of the master.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myfinance_finance_master)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Doctype and opening html tag are emitted as plain text ahead of the head control.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            Dim head As System.Web.UI.HtmlControls.HtmlHead = __BuildControlHead1()
            parser.AddParsedSubObject(head)
            ' Sits between the head and the form, so the markup between them comes from the string
            ' resource.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(65451, 500, True))
            ' Building the form triggers all the nested builders above, including template
            ' instantiation for both content slots.
            Dim form As System.Web.UI.HtmlControls.HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(form)
            ' Closes the layout divs, body and html after the form, and carries the static footer
            ' line.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "        <div id=""footer"">" & vbCrLf & vbTab & vbTab & vbTab & "<div id=""footer_hold"">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & " " & vbTab & "velveRia, System by <a href=""http://brightpath.example/"" class=""sgfooter"" target=""_blank"">Brightpath Solutions</a>" & vbCrLf & vbTab & vbTab & vbTab & "</div>" & vbCrLf & vbTab & "    </div>" & vbCrLf & "    </div>" & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base call runs first, and only then are this master's pointer and tree set up.
            MyBase.FrameworkInitialize()
            ' Must run before __BuildControlTree, because every CreateResourceBasedLiteralControl
            ' call reads through this pointer.
            Me.SetStringResourcePointer(__stringResource, 0)
            ' The tree is built here, after the constructor has registered the content slot names,
            ' and content templates are looked up inside these builders.
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
