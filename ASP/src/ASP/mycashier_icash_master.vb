' Builds the shared frame for the cashier pages: a head with a default title and two stylesheets,
' then one form holding a left menu column, a user label, an empty time placeholder and two
' content regions. FrameworkInitialize sets the string resource pointer and then calls
' __BuildControlTree. That method adds, in document order, the doctype and html opening, the head
' from __BuildControlHead1, resource-based markup, the form from __BuildControlform1 and the
' closing footer markup. Most builders store their control in an inherited field before returning
' it, so base-class code reaches them by name. Each content region instantiates the content page's
' template when one is supplied and otherwise holds only whitespace.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class mycashier_icash_master
        Inherits myCashier_iCash

        ''' <summary>
        ''' Each builder below overwrites its field from ContentTemplates whenever that table
        ''' exists. A template assigned through the property beforehand therefore survives only when
        ''' ContentTemplates is Nothing.
        ''' </summary>
        Private __Template_headContent As ITemplate
        Private __Template_mainContent As ITemplate
        ''' <summary>
        ''' These Shared fields span every instance in the application domain. The first constructor
        ''' call clears the resource and sets the flag, so later instances skip that step.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object

        <DebuggerNonUserCode()> _
        Public Sub New()
            ' This path places the master in ~/myCashier, the folder the relative stylesheet paths
            ' below are written against.
            Me.AppRelativeVirtualPath = "~/myCashier/iCash.master"
            If Not __initialized Then
                __stringResource = Nothing
                __initialized = True
            End If
            ' Registers the two region names a content page may fill; the payments page's
            ' AddContentTemplate call for mainContent must match one of them.
            ContentPlaceHolders.Add("headcontent")
            ContentPlaceHolders.Add("maincontent")
        End Sub

        ''' <summary>
        ''' With a single instance the template is instantiated once, so controls inside it can be
        ''' used as direct fields instead of being found per copy.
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

        ''' <summary>
        ''' The literal child becomes the title text; a page that sets its Title replaces this
        ''' default.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control2() As HtmlTitle
            Dim title As New HtmlTitle()
            Dim parser As IParserAccessor = title
            parser.AddParsedSubObject(New LiteralControl("Untitled Page"))
            Return title
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As HtmlLink
            Dim link As New HtmlLink()
            ' The path climbs from the myCashier folder to App_Themes at the application root.
            ' cpanel.css is added to the head after this one, so its rules win ties against
            ' system.css.
            link.Href = "../App_Themes/system.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../App_Themes/cpanel.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlHead1() As HtmlHead
            Dim head As New HtmlHead("head")
            ' The head is stored in Head1 before it is filled, so base-class code can reach the
            ' header through that field.
            Head1 = head
            head.ID = "Head1"
            Dim title As HtmlTitle = __BuildControl__control2()
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(title)
            Dim systemLink As HtmlLink = __BuildControl__control3()
            parser.AddParsedSubObject(systemLink)
            Dim panelLink As HtmlLink = __BuildControl__control4()
            parser.AddParsedSubObject(panelLink)
            Return head
        End Function

        ''' <summary>
        ''' Nothing is added to this placeholder here, so anything it shows has to be added at run
        ''' time through phdCurrentTime.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlphdCurrentTime() As PlaceHolder
            Dim holder As New PlaceHolder()
            phdCurrentTime = holder
            holder.ID = "phdCurrentTime"
            Return holder
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControllblUser() As Label
            Dim lbl As New Label()
            lblUser = lbl
            ' A master page is not itself a Page, so the skin is looked up through the content
            ' page via Me.Page.
            lbl.ApplyStyleSheetSkin(Me.Page)
            lbl.ID = "lblUser"
            Return lbl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlheadContent() As ContentPlaceHolder
            Dim holder As New ContentPlaceHolder()
            headContent = holder
            holder.ID = "headContent"
            If ContentTemplates IsNot Nothing Then
                __Template_headContent = CType(ContentTemplates("headContent"), ITemplate)
            End If
            ' Without a template the region renders only whitespace, so a page with no headContent
            ' Content control leaves this area empty.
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
                __Template_mainContent = CType(ContentTemplates("mainContent"), ITemplate)
            End If
            ' The payments page supplies a mainContent template, so its controls are instantiated
            ' inside this holder.
            If __Template_mainContent IsNot Nothing Then
                __Template_mainContent.InstantiateIn(holder)
            Else
                Dim parser As IParserAccessor = holder
                parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            End If
            Return holder
        End Function

        ''' <summary>
        ''' Every content page's controls end up inside this single server form, so all of their
        ''' postbacks go through it.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlform1() As HtmlForm
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim parser As IParserAccessor = form
            ' Opens the left column and several nested divs without closing them, so the time
            ' placeholder renders inside the innermost div.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & vbTab & vbTab & "<div id=""leftcolumn"">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & "<div class=""module_menu"">" & vbCrLf & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "            "))
            Dim timeHolder As PlaceHolder = __BuildControlphdCurrentTime()
            parser.AddParsedSubObject(timeHolder)
            ' This markup is read from the string resource registered in FrameworkInitialize, not
            ' from an inline literal, so editing it means changing that resource.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(97327, 1218, True))
            ' The links are absolute from the site root under a fixed application folder, so they
            ' resolve only when the application is served there. Payments is the one item with a
            ' submenu.
            parser.AddParsedSubObject(New LiteralControl("<ul class=""menu"">" &
                vbCrLf & "    <li><a href=""/velveRia/myCashier/Default.aspx"">Home</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myCashier/BalanceDetails.aspx"">Balance Details</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myCashier/CheckBalance.aspx"">Check Balance</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myCashier/ReprintReceipt.aspx"">Reprint Receipt</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myCashier/Search.aspx"">Search</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myCashier/Expenses/Default.aspx"">Expenses</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myCashier/Payments/Default.aspx"">Payments</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myCashier/Payments/OthPayment.aspx"">Oth Payment</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myCashier/Reports/Default.aspx"">Reports</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myUsers/Default.aspx"">Change Password</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/iUserLog/iUsers/logOut.aspx"">Log Out</a></li>" &
                vbCrLf & "</ul>"))
            ' lblUser sits after the menu in the same column, and nothing in this class sets its
            ' text.
            Dim userLabel As Label = __BuildControllblUser()
            parser.AddParsedSubObject(userLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(98545, 1124, True))
            ' headContent is added before mainContent, so anything a page puts in the head region
            ' renders above its main content.
            Dim headHolder As ContentPlaceHolder = __BuildControlheadContent()
            parser.AddParsedSubObject(headHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(99669, 382, True))
            Dim mainHolder As ContentPlaceHolder = __BuildControlmainContent()
            parser.AddParsedSubObject(mainHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(100051, 287, True))
            Return form
        End Function

        ''' <summary>
        ''' Children are added through IParserAccessor in call order, and that order is the render
        ''' order.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As mycashier_icash_master)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            Dim head As HtmlHead = __BuildControlHead1()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(100338, 500, True))
            Dim form As HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "        <div id=""footer"">" & vbCrLf & vbTab & vbTab & vbTab & "<div id=""footer_hold"">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & " " & vbTab & "velveRia, System by <a href=""http://contoso.example/"" class=""sgfooter"" target=""_blank"">Contoso Software</a>" & vbCrLf & vbTab & vbTab & vbTab & "</div>" & vbCrLf & vbTab & "    </div>" & vbCrLf & "    </div>" & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Base initialization runs first, then the resource pointer is set, and only then is the
        ''' tree built, because the resource-based literals read through that pointer.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
        End Sub
    End Class

End Namespace
