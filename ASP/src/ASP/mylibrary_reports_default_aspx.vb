' Builds the control tree for a bibliography reports page that sits inside the Lib.master master
' page. Two content templates are registered for the master's placeholders, and the main template
' assembles a table of three drop-down lists, two required-field validators and three link
' buttons, interleaved with literal markup. Each __BuildControl method creates one control, stores
' it in the inherited field of the same name so the code-behind can reach it, sets its properties
' and returns it to the template, which adds it in document order. FrameworkInitialize runs the
' sequence: base setup, tree building, dependency registration, then request validation.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' The base class supplies the fields assigned below and the click handlers wired to the links,
    ''' so the names used here must match members declared there.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mylibrary_reports_default_aspx
        Inherits myLibrary_Reports_Default

        ''' <summary>
        ''' The flags are shared by all instances, so the dependency list is built once by the first
        ''' instance and reused by every later request.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped form of the four paths listed in the constructor; it is filled once
        ''' and handed to AddWrappedFileDependencies by every instance.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myLibrary/Reports/Default.aspx"
            If Not __initialized Then
                Dim dependencies(3) As String
                dependencies(0) = "~/myLibrary/Reports/Default.aspx"
                dependencies(1) = "~/myLibrary/Lib.master"
                dependencies(2) = "~/myLibrary/Lib.master.vb"
                dependencies(3) = "~/myLibrary/Reports/Default.aspx.vb"
                ' The flag is set only after the list is stored, so a later instance that finds it
                ' true reuses a filled list.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds and is set again on every request for this page.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnSemCode() As HiddenField
            Dim ctrl As New HiddenField()
            hdnSemCode = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnSemCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "Select"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpCollection() As DropDownList
            Dim ctrl As New DropDownList()
            drpCollection = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpCollection"
            ' AppendDataBoundItems keeps the Select item ahead of the rows that loadCombo binds.
            ' Binding again on a postback would add those rows a second time.
            ctrl.AppendDataBoundItems = True
            ' Bound rows take their value from CollectID and their text from Description, so the
            ' bound source must expose both names.
            ctrl.DataValueField = "CollectID"
            ctrl.DataTextField = "Description"
            ' The Select item is added while the list is built, before any binding, so with
            ' AppendDataBoundItems it stays at index 0 ahead of the bound rows.
            __BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlreqCou() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            reqCou = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqCou"
            ctrl.ControlToValidate = "drpCollection"
            ctrl.ErrorMessage = "Select a Collection Type"
            ' This matches the Select item's value, so the collection counts as missing until a
            ' real collection is chosen.
            ctrl.InitialValue = "Select"
            ctrl.SetFocusOnError = True
            ' Only lbtnBibs shares this group, so this check blocks View Bibliography alone.
            ctrl.ValidationGroup = "CollReq"
            Dim parser As IParserAccessor = ctrl
            ' This literal becomes the validator's inner text, so the validator itself shows an
            ' asterisk beside the list when the check fails, rather than its ErrorMessage.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                *"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            item.Text = "Select"
            ' Unlike the other two Select items, this one has an explicit empty Value, so choosing
            ' Select posts an empty media value instead of the word "Select".
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control5()
            __ctrl.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpMedia() As DropDownList
            Dim ctrl As New DropDownList()
            drpMedia = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpMedia"
            ctrl.AppendDataBoundItems = True
            ctrl.DataValueField = "MediaID"
            ctrl.DataTextField = "Description"
            __BuildControl__control4(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As ListItem
            Dim item As New ListItem()
            item.Text = "Select"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control7()
            __ctrl.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpStatus() As DropDownList
            Dim ctrl As New DropDownList()
            drpStatus = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpStatus"
            ctrl.AppendDataBoundItems = True
            ' Bound status rows take their value from Code and their text from Description.
            ctrl.DataValueField = "Code"
            ctrl.DataTextField = "Description"
            __BuildControl__control6(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlreqStatus() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            reqStatus = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqStatus"
            ctrl.ControlToValidate = "drpStatus"
            ctrl.ErrorMessage = "Select a Status"
            ' This matches the Select item's value, so the status counts as missing until a real
            ' status is chosen.
            ctrl.InitialValue = "Select"
            ctrl.SetFocusOnError = True
            ' Only lbtnBibsByStatus shares this group, so a status report needs no collection
            ' choice.
            ctrl.ValidationGroup = "StatusReq"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                *"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbtnBibs() As LinkButton
            Dim ctrl As New LinkButton()
            lbtnBibs = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnBibs"
            ctrl.Text = "View Bibliography"
            ' This link validates only the CollReq group, so an unset status never blocks it.
            ctrl.ValidationGroup = "CollReq"
            ' Handlers are attached while the tree is built, and the tree is rebuilt on every
            ' request, so the click is wired before postback events are raised.
            AddHandler ctrl.Click, AddressOf lbtnBibs_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbtnBibsByStatus() As LinkButton
            Dim ctrl As New LinkButton()
            lbtnBibsByStatus = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnBibsByStatus"
            ctrl.ValidationGroup = "StatusReq"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("View By Status"))
            AddHandler ctrl.Click, AddressOf lbtnBibsByStatus_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbtnOverdueBibs() As LinkButton
            Dim ctrl As New LinkButton()
            lbtnOverdueBibs = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnOverdueBibs"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Overdue Bibliography"))
            AddHandler ctrl.Click, AddressOf lbtnOverdueBibs_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hiddenField As HiddenField = __BuildControlhdnSemCode()
            parser.AddParsedSubObject(hiddenField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <tr>" & vbCrLf & "            <th colspan=""3"">" & vbCrLf & "                Bibliography Reports" & vbCrLf & "            </th>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Collection Type:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim collectionList As DropDownList = __BuildControldrpCollection()
            parser.AddParsedSubObject(collectionList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim collectionValidator As RequiredFieldValidator = __BuildControlreqCou()
            parser.AddParsedSubObject(collectionValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Media Type:</td>" & vbCrLf & "            <td colspan=""2"">" & vbCrLf & "                "))
            Dim mediaList As DropDownList = __BuildControldrpMedia()
            parser.AddParsedSubObject(mediaList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Status:</td>" & vbCrLf & "            <td colspan=""2"">" & vbCrLf & "                "))
            Dim statusList As DropDownList = __BuildControldrpStatus()
            parser.AddParsedSubObject(statusList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim statusValidator As RequiredFieldValidator = __BuildControlreqStatus()
            parser.AddParsedSubObject(statusValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""3"">" & vbCrLf & "                "))
            Dim bibsLink As LinkButton = __BuildControllbtnBibs()
            parser.AddParsedSubObject(bibsLink)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""3"">" & vbCrLf & "                "))
            Dim statusLink As LinkButton = __BuildControllbtnBibsByStatus()
            parser.AddParsedSubObject(statusLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""3"">" & vbCrLf & "                "))
            Dim overdueLink As LinkButton = __BuildControllbtnOverdueBibs()
            parser.AddParsedSubObject(overdueLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As mylibrary_reports_default_aspx)
            __ctrl.MasterPageFile = "~/myLibrary/Lib.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' These literals hold only the whitespace between the page's top-level elements, which
            ' is the only text allowed outside Content blocks on a page that uses a master.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base setup runs first, and the tree is then built so that every control exists
            ' before view state and posted values are applied to it.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            ' Recording the dependencies means a change to the page, its master or either code
            ' file invalidates this compiled page.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' This turns on request validation, so later reads of form or query values throw on
            ' markup-like input.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1611866416
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
