Option Strict On
Option Explicit On


Partial Public Class myFund_iFund
    
    '''<summary>
    '''Head1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected Head1 As Global.System.Web.UI.HtmlControls.HtmlHead
    
    '''<summary>
    '''phdCurrentTime control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected phdCurrentTime As Global.System.Web.UI.WebControls.PlaceHolder
    
    '''<summary>
    '''lblUser control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lblUser As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''headContent control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected headContent As Global.System.Web.UI.WebControls.ContentPlaceHolder
    
    '''<summary>
    '''mainContent control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected mainContent As Global.System.Web.UI.WebControls.ContentPlaceHolder
    
    '''<summary>
    '''form1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected form1 As Global.System.Web.UI.HtmlControls.HtmlForm
End Class

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class myfund_ifund_master
        Inherits Global.myFund_iFund

        Private __Template_headContent As System.Web.UI.ITemplate
        Private __Template_mainContent As System.Web.UI.ITemplate
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/myFund/iFund.master"
            If Not __initialized Then
                __stringResource = Nothing
                __initialized = True
            End If
            ContentPlaceHolders.Add("headcontent")
            ContentPlaceHolders.Add("maincontent")
        End Sub

        <System.Web.UI.TemplateContainer(GetType(System.Web.UI.MasterPage))> _
        <System.Web.UI.TemplateInstance(System.Web.UI.TemplateInstance.Single)> _
        Public Overridable Property Template_headContent() As System.Web.UI.ITemplate
            Get
                Return __Template_headContent
            End Get
            Set(ByVal value As System.Web.UI.ITemplate)
                __Template_headContent = value
            End Set
        End Property

        <System.Web.UI.TemplateContainer(GetType(System.Web.UI.MasterPage))> _
        <System.Web.UI.TemplateInstance(System.Web.UI.TemplateInstance.Single)> _
        Public Overridable Property Template_mainContent() As System.Web.UI.ITemplate
            Get
                Return __Template_mainContent
            End Get
            Set(ByVal value As System.Web.UI.ITemplate)
                __Template_mainContent = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control2() As System.Web.UI.HtmlControls.HtmlTitle
            Dim title As New System.Web.UI.HtmlControls.HtmlTitle()
            Dim parser As System.Web.UI.IParserAccessor = title
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Untitled Page"))
            Return title
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As System.Web.UI.HtmlControls.HtmlLink
            Dim link As New System.Web.UI.HtmlControls.HtmlLink()
            link.Href = "../App_Themes/system.css"
            CType(link, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As System.Web.UI.HtmlControls.HtmlLink
            Dim link As New System.Web.UI.HtmlControls.HtmlLink()
            link.Href = "../App_Themes/cpanel.css"
            CType(link, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlHead1() As System.Web.UI.HtmlControls.HtmlHead
            Dim head As New System.Web.UI.HtmlControls.HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            Dim title As System.Web.UI.HtmlControls.HtmlTitle = __BuildControl__control2()
            Dim parser As System.Web.UI.IParserAccessor = head
            parser.AddParsedSubObject(title)
            Dim systemLink As System.Web.UI.HtmlControls.HtmlLink = __BuildControl__control3()
            parser.AddParsedSubObject(systemLink)
            Dim cpanelLink As System.Web.UI.HtmlControls.HtmlLink = __BuildControl__control4()
            parser.AddParsedSubObject(cpanelLink)
            Return head
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlphdCurrentTime() As System.Web.UI.WebControls.PlaceHolder
            Dim holder As New System.Web.UI.WebControls.PlaceHolder()
            phdCurrentTime = holder
            holder.ID = "phdCurrentTime"
            Return holder
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblUser() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            lblUser = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "lblUser"
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlheadContent() As System.Web.UI.WebControls.ContentPlaceHolder
            Dim holder As New System.Web.UI.WebControls.ContentPlaceHolder()
            headContent = holder
            holder.ID = "headContent"
            If ContentTemplates IsNot Nothing Then
                __Template_headContent = CType(ContentTemplates("headContent"), System.Web.UI.ITemplate)
            End If
            If __Template_headContent IsNot Nothing Then
                __Template_headContent.InstantiateIn(holder)
            Else
                Dim parser As System.Web.UI.IParserAccessor = holder
                parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            End If
            Return holder
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlmainContent() As System.Web.UI.WebControls.ContentPlaceHolder
            Dim holder As New System.Web.UI.WebControls.ContentPlaceHolder()
            mainContent = holder
            holder.ID = "mainContent"
            If ContentTemplates IsNot Nothing Then
                __Template_mainContent = CType(ContentTemplates("mainContent"), System.Web.UI.ITemplate)
            End If
            If __Template_mainContent IsNot Nothing Then
                __Template_mainContent.InstantiateIn(holder)
            Else
                Dim parser As System.Web.UI.IParserAccessor = holder
                parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                "))
            End If
            Return holder
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
            Dim form As New System.Web.UI.HtmlControls.HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim parser As System.Web.UI.IParserAccessor = form
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & vbTab & vbTab & "<div id=""leftcolumn"">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & "<div class=""module_menu"">" & vbCrLf & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "        <div>" & vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "            "))
            Dim timeHolder As System.Web.UI.WebControls.PlaceHolder = __BuildControlphdCurrentTime()
            parser.AddParsedSubObject(timeHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9158, 1207, True))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<ul class=""menu"">" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/Default.aspx"">Home</a></li>" &
                vbCrLf & "    <li>Correction" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myFund/Correction/Expense.aspx"">Expense</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFund/Correction/Income.aspx"">Income</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/Expense/Default.aspx"">Expense</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/OIncome/Default.aspx"">OIncome</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/Reports/Default.aspx"">Reports</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/Setups/Default.aspx"">Setups</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myFund/Setups/BillInfo.aspx"">Bill Info</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFund/Setups/ExTypes.aspx"">Ex Types</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFund/Setups/fItems.aspx"">F Items</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFund/Setups/fTitle.aspx"">F Title</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFund/Setups/fund.aspx"">Fund</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFund/Setups/fundSetup.aspx"">Fund Setup</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFund/Setups/IncomeTypes.aspx"">Income Types</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFund/Setups/Sign.aspx"">Sign</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/Students/Default.aspx"">Students</a>" &
                vbCrLf & "        <ul>" &
                vbCrLf & "            <li><a href=""/velveRia/myFund/Students/Pay.aspx"">Pay</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFund/Students/Reprint.aspx"">Reprint</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFund/Students/Reverse.aspx"">Reverse</a></li>" &
                vbCrLf & "            <li><a href=""/velveRia/myFund/Students/Search.aspx"">Search</a></li>" &
                vbCrLf & "        </ul>" &
                vbCrLf & "    </li>" &
                vbCrLf & "    <li><a href=""/velveRia/myUsers/Default.aspx"">Change Password</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/iUserLog/iUsers/logOut.aspx"">Log Out</a></li>" &
                vbCrLf & "</ul>"))
            Dim userLabel As System.Web.UI.WebControls.Label = __BuildControllblUser()
            parser.AddParsedSubObject(userLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10365, 1124, True))
            Dim headHolder As System.Web.UI.WebControls.ContentPlaceHolder = __BuildControlheadContent()
            parser.AddParsedSubObject(headHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11489, 382, True))
            Dim mainHolder As System.Web.UI.WebControls.ContentPlaceHolder = __BuildControlmainContent()
            parser.AddParsedSubObject(mainHolder)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11871, 287, True))
            Return form
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As myfund_ifund_master)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            Dim head As System.Web.UI.HtmlControls.HtmlHead = __BuildControlHead1()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12158, 497, True))
            Dim form As System.Web.UI.HtmlControls.HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "        <div id=""footer"">" & vbCrLf & vbTab & vbTab & vbTab & "<div id=""footer_hold"">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & " " & vbTab & "velveRia, System by <a href=""http://vendor.example/"" class=""sgfooter"" target=""_blank"">Example Systems</a>" & vbCrLf & vbTab & vbTab & vbTab & "</div>" & vbCrLf & vbTab & "    </div>" & vbCrLf & "    </div>" & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
