Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class iAdmin_Portals_Default

    '''<summary>
    '''hdnID control.
    '''</summary>
    Protected hdnID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''txtProfile control.
    '''</summary>
    Protected txtProfile As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''progidReq control.
    '''</summary>
    Protected progidReq As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtDesiredName control.
    '''</summary>
    Protected txtDesiredName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''DeptReq control.
    '''</summary>
    Protected DeptReq As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtLinkPath control.
    '''</summary>
    Protected txtLinkPath As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''reqLink control.
    '''</summary>
    Protected reqLink As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''radList control.
    '''</summary>
    Protected radList As Global.System.Web.UI.WebControls.RadioButtonList

    '''<summary>
    '''btnSave control.
    '''</summary>
    Protected btnSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''grdProfiles control.
    '''</summary>
    Protected grdProfiles As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property
End Class

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class iadmin_portals_default_aspx
        Inherits Global.iAdmin_Portals_Default
        Implements System.Web.IHttpHandler

        Private Shared pageInitialized As Boolean
        Private Shared pageFileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/iAdmin/Portals/Default.aspx"
            If Not pageInitialized Then
                Dim dependencies(3) As String
                dependencies(0) = "~/iAdmin/Portals/Default.aspx"
                dependencies(1) = "~/iAdmin/Admin.master"
                dependencies(2) = "~/iAdmin/Admin.master.vb"
                dependencies(3) = "~/iAdmin/Portals/Default.aspx.vb"
                pageFileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                pageInitialized = True
            End If
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildHdnID() As HiddenField
            Dim ctrl As New HiddenField()
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildHeadContent(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim hidden As HiddenField = BuildHdnID()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildTxtProfile() As TextBox
            Dim ctrl As New TextBox()
            txtProfile = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtProfile"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildProgidReq() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            progidReq = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "progidReq"
            ctrl.ControlToValidate = "txtProfile"
            ctrl.ErrorMessage = "Profile ID is required."
            ctrl.ToolTip = "Profile ID is required."
            ctrl.ValidationGroup = "AddProfile"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildTxtDesiredName() As TextBox
            Dim ctrl As New TextBox()
            txtDesiredName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtDesiredName"
            ctrl.Width = New Unit(350.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildDeptReq() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            DeptReq = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DeptReq"
            ctrl.ControlToValidate = "txtDesiredName"
            ctrl.ErrorMessage = "Desired Portal Name is required."
            ctrl.ToolTip = "Desired Portal Name is required."
            ctrl.ValidationGroup = "AddProfile"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildTxtLinkPath() As TextBox
            Dim ctrl As New TextBox()
            txtLinkPath = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtLinkPath"
            ctrl.Width = New Unit(350.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildReqLink() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            reqLink = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqLink"
            ctrl.ControlToValidate = "txtLinkPath"
            ctrl.ErrorMessage = "Path to link is required."
            ctrl.ToolTip = "Path to link to is required."
            ctrl.ValidationGroup = "AddProfile"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildYesItem() As ListItem
            Dim item As New ListItem()
            item.Text = "Yes"
            item.Value = "True"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildNoItem() As ListItem
            Dim item As New ListItem()
            item.Text = "No"
            item.Value = "False"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildRadListItems(ByVal items As ListItemCollection)
            Dim yesItem As ListItem = BuildYesItem()
            items.Add(yesItem)
            Dim noItem As ListItem = BuildNoItem()
            items.Add(noItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildRadList() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            radList = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radList"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            BuildRadListItems(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildBtnSave() As Button
            Dim ctrl As New Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = " Add "
            ctrl.ValidationGroup = "AddProfile"
            ctrl.CssClass = "button"
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildProfileColumn() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Profile"
            field.DataField = "ProfileID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildSeenByAdminColumn() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "List Administrator"
            field.DataField = "seenByAdmin"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildDesiredNameColumn() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Portal Name"
            field.DataField = "DesiredName"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildLinkPathColumn() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Link Path"
            field.DataField = "LinkPath"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildEditLink() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    <a href=""Default.aspx?ProID=")
            literal.SetStaticString(1, """>" & vbCrLf & "                        ")
            AddHandler literal.DataBinding, AddressOf DataBindEditLink
            Return literal
        End Function

        Public Sub DataBindEditLink(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("ProfileID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildEditImage() As Image
            Dim img As New Image()
            img.TemplateControl = Me
            img.ApplyStyleSheetSkin(Me)
            img.ID = "ImgEdit"
            img.ImageUrl = "~/Images/pencil-icon.gif"
            Return img
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildEditTemplate(ByVal container As Control)
            Dim link As DataBoundLiteralControl = BuildEditLink()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(link)
            Dim img As Image = BuildEditImage()
            parser.AddParsedSubObject(img)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </a>" & vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildEditField() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildEditTemplate), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildDeleteButton() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtDelete"
            ctrl.CommandName = "Delete"
            ctrl.CausesValidation = False
            ctrl.Text = "Delete"
            ctrl.OnClientClick = "return confirm('Are you sure? Delete will not be possible if a user has been assigned this Profile');"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildDeleteTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = BuildDeleteButton()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildDeleteField() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildDeleteTemplate), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildGridColumns(ByVal columns As DataControlFieldCollection)
            Dim profileColumn As BoundField = BuildProfileColumn()
            columns.Add(profileColumn)
            Dim seenColumn As BoundField = BuildSeenByAdminColumn()
            columns.Add(seenColumn)
            Dim nameColumn As BoundField = BuildDesiredNameColumn()
            columns.Add(nameColumn)
            Dim linkColumn As BoundField = BuildLinkPathColumn()
            columns.Add(linkColumn)
            Dim editField As TemplateField = BuildEditField()
            columns.Add(editField)
            Dim deleteField As TemplateField = BuildDeleteField()
            columns.Add(deleteField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildGrdProfiles() As GridView
            Dim ctrl As New GridView()
            grdProfiles = ctrl
            ctrl.TemplateControl = Me
            ctrl.SkinID = "gvData"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdProfiles"
            ctrl.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "ProfileID"
            ctrl.DataKeyNames = keyNames
            BuildGridColumns(ctrl.Columns)
            AddHandler ctrl.RowDeleting, AddressOf grdProfiles_OnRowDeleting
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildMainContent(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     <table class=""newadmin"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Profile</td>" & vbCrLf & "            <td>"))
            Dim profileBox As TextBox = BuildTxtProfile()
            parser.AddParsedSubObject(profileBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim profileValidator As RequiredFieldValidator = BuildProgidReq()
            parser.AddParsedSubObject(profileValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Desired Name</td>" & vbCrLf & "            <td>"))
            Dim nameBox As TextBox = BuildTxtDesiredName()
            parser.AddParsedSubObject(nameBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim nameValidator As RequiredFieldValidator = BuildDeptReq()
            parser.AddParsedSubObject(nameValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Link Path</td>" & vbCrLf & "            <td>"))
            Dim linkBox As TextBox = BuildTxtLinkPath()
            parser.AddParsedSubObject(linkBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim linkValidator As RequiredFieldValidator = BuildReqLink()
            parser.AddParsedSubObject(linkValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>List at Administrator</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim seenList As RadioButtonList = BuildRadList()
            parser.AddParsedSubObject(seenList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td align=""center"" colspan=""2"">" & vbCrLf & "                "))
            Dim saveButton As Button = BuildBtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <input id=""btCancel"" type=""button"" value=""Cancel"" onclick=""self.location='../Default.aspx'"" class=""button"" />" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    <br /><br />" & vbCrLf & "    <hr />" & vbCrLf & "    "))
            Dim grid As GridView = BuildGrdProfiles()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal page As iadmin_portals_default_aspx)
            page.MasterPageFile = "~/iAdmin/Admin.master"
            page.Title = "Portal Setup"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildHeadContent)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildMainContent)))
            Dim parser As IParserAccessor = page
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(pageFileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 312966825
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
