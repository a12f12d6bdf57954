' Builds the preferences page at ~/myUsers/Prefer.aspx. The first construction records the files
' the page is built from. FrameworkInitialize then attaches the mUser master page and two content
' templates. The mainContent template lays out a report dropdown, three radio lists that order
' students, subjects and teachers by name or by ID, and Apply and Cancel buttons. Each builder
' stores its control in the inherited field of the same name before returning it, so the handlers
' in myUsers_Prefer read the instances the page renders. The literal markup added between the
' controls supplies the surrounding table.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myusers_prefer_aspx
        Inherits myUsers_Prefer
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' These fields are shared by every instance of the page. The constructor fills the
        ''' resource and dependency fields once, guarded by this flag.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' This is set before the once-only block, so every instance carries its own virtual
            ' path.
            MyBase.AppRelativeVirtualPath = "~/myUsers/Prefer.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' The array bounds run from 0 to 3, giving four entries: the page, the master, and
                ' both code files. They are wrapped once and reused by every later instance.
                Dim dependencies(3) As String
                dependencies(0) = "~/myUsers/Prefer.aspx"
                dependencies(1) = "~/myUsers/mUser.master"
                dependencies(2) = "~/myUsers/mUser.master.vb"
                dependencies(3) = "~/myUsers/Prefer.aspx.vb"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' This runs on every construction, outside the once-only block. The value is in
            ' seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' The headContent template holds nothing but a line break.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnPrevPage() As HiddenField
            Dim ctrl As New HiddenField()
            ' Assigning the inherited field here lets code in the base class reach this control by
            ' name.
            hdnPrevPage = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnPrevPage"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldopReport() As DropDownList
            Dim ctrl As New DropDownList()
            dopReport = ctrl
            ctrl.TemplateControl = Me
            ' The skin is applied before the ID and other properties are set, so the values set
            ' below override the skin's.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopReport"
            ' When the list is bound, each item shows its source's Descr and posts its Format.
            ctrl.DataTextField = "Descr"
            ctrl.DataValueField = "Format"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "Student Names"
            ' In all three radio lists, "0" means order by names and "1" means order by IDs. The
            ' names choice starts selected.
            item.Value = "0"
            item.Selected = True
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Dim item As New ListItem()
            item.Text = "Student IDs"
            item.Value = "1"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim firstItem As ListItem = __BuildControl__control3()
            __ctrl.Add(firstItem)
            Dim secondItem As ListItem = __BuildControl__control4()
            __ctrl.Add(secondItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlradOrderNames() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            radOrderNames = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radOrderNames"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            ' The order in which items are added is their display order: Student Names (0), then
            ' Student IDs (1).
            __BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As ListItem
            Dim item As New ListItem()
            item.Text = "Subject Names"
            item.Value = "0"
            item.Selected = True
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As ListItem
            Dim item As New ListItem()
            item.Text = "Subject IDs"
            item.Value = "1"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As ListItemCollection)
            Dim firstItem As ListItem = __BuildControl__control6()
            __ctrl.Add(firstItem)
            Dim secondItem As ListItem = __BuildControl__control7()
            __ctrl.Add(secondItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlradCourseOrd() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            radCourseOrd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radCourseOrd"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            __BuildControl__control5(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As ListItem
            Dim item As New ListItem()
            item.Text = "Teacher Names"
            item.Value = "0"
            item.Selected = True
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As ListItem
            Dim item As New ListItem()
            item.Text = "Teacher IDs"
            item.Value = "1"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As ListItemCollection)
            Dim firstItem As ListItem = __BuildControl__control9()
            __ctrl.Add(firstItem)
            Dim secondItem As ListItem = __BuildControl__control10()
            __ctrl.Add(secondItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlradLectOrd() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            radLectOrd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radLectOrd"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            __BuildControl__control8(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnPrefer() As Button
            Dim ctrl As New Button()
            btnPrefer = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnPrefer"
            ctrl.Text = "Apply"
            ' The handler lives in the base class. Without this line, a click would post back and
            ' do nothing.
            AddHandler ctrl.Click, AddressOf Me.btnPrefer_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnCancel() As Button
            Dim ctrl As New Button()
            btnCancel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnCancel"
            ctrl.Text = "Cancel"
            AddHandler ctrl.Click, AddressOf Me.btnCancel_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim prevPage As HiddenField = __BuildControlhdnPrevPage()
            parser.AddParsedSubObject(prevPage)
            ' This markup comes from the page's string resource, read by offset and length. The
            ' resource pointer set in FrameworkInitialize must already be in place when the
            ' template builds.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(185376, 578, True))
            Dim reportList As DropDownList = __BuildControldopReport()
            parser.AddParsedSubObject(reportList)
            ' Calls to AddParsedSubObject fix render order. This literal closes the report row and
            ' opens the student-ordering row, so moving a control call breaks the table.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>Order Student List By</td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
            Dim orderNames As RadioButtonList = __BuildControlradOrderNames()
            parser.AddParsedSubObject(orderNames)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>Order Subjects List By</td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
            Dim courseOrder As RadioButtonList = __BuildControlradCourseOrd()
            parser.AddParsedSubObject(courseOrder)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>Order Teachers List By</td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
            Dim lectOrder As RadioButtonList = __BuildControlradLectOrd()
            parser.AddParsedSubObject(lectOrder)
            ' The resource slice between the teacher list and the buttons also comes from the
            ' string resource pointer.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(185954, 322, True))
            Dim preferButton As Button = __BuildControlbtnPrefer()
            parser.AddParsedSubObject(preferButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim cancelButton As Button = __BuildControlbtnCancel()
            parser.AddParsedSubObject(cancelButton)
            ' This closing markup ends the rows and the tables opened by the earlier literals and
            ' resource slices.
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""2""></td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myusers_prefer_aspx)
            ' The master page must be named while the tree is built, before the content templates
            ' are added. The keys "headContent" and "mainContent" have to match the content
            ' placeholders in mUser.master.
            __ctrl.MasterPageFile = "~/myUsers/mUser.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The templates are only registered here. Their builder methods run later, when the
            ' master page instantiates them.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' Under a master page, top-level content outside the templates is limited to
            ' whitespace, like these literals.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The pointer is set before the tree is built, so the resource-based literals in
            ' mainContent can read their slices.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' The dependencies wrapped once in the constructor are attached to each instance here.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' This turns on request validation, so values read afterwards from the form, query
            ' string or cookies are checked when accessed.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -442126240
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' This forwards the request unchanged to the base page's processing.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
