' Builds the page for uploading a student's passport photo under the iRecord master page, filling
' its headContent and mainContent regions. The main region holds a hidden student ID, a FormView
' that shows the current photo, a file upload with a size validator, and Previous and Submit
' buttons. The hidden field's Value becomes the picID select parameter of ObjectDataSource1, which
' calls GetCurrentPic on the named type. The FormView binds to that result, and its item template
' writes the photo markup from the bound value. FrameworkInitialize builds this tree on every
' request, then registers file dependencies and turns on request validation, while shared fields
' hold data filled once per type.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_students_stdpic_aspx
        Inherits myRecords_Students_StdPic
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Guards the one-time setup in the constructor; once True, later instances skip the block
        ''' and reuse the shared fields below.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Handed to SetStringResourcePointer in FrameworkInitialize; it is only ever set to
        ''' Nothing here, and nothing in this page's tree reads markup from a string resource.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the four files this page depends on, built once and added on every
        ''' request so the framework can tell when any of them changes.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myRecords/Students/StdPic.aspx"
            ' Only the first instance fills the shared fields; the test and the later assignment
            ' of True are not synchronised, so two early requests may both run the block, each
            ' writing the same values.
            If Not __initialized Then
                __stringResource = Nothing
                ' An upper bound of 3 gives four slots, indices 0 to 3, one for each dependency
                ' below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Students/StdPic.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Students/StdPic.aspx.cs"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so this allows 30,000,000 seconds (about 347 days) per
            ' request; it is set on every construction, not only the first.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            ' The head region gets only this fixed heading text; the template runs when the master
            ' page instantiates it, not at construction.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    Upload Passport Picture" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnStudentID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            ' Storing the control in the inherited field lets inherited code reach the student ID
            ' that feeds the data source parameter.
            hdnStudentID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnStudentID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.DataBoundLiteralControl
            ' Three static strings and two bound strings render interleaved as static 0, bound 0,
            ' static 1, bound 1, static 2, so bound 0 lands in the image URL's query and bound 1
            ' in the alt text.
            Dim ctrl As New System.Web.UI.DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & "<table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""photo-frame"">" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class=""topx--""></td>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class=""top-x-""></td>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class=""top--x""></td>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class=""midx--""></td>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td><a href='#'>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<img src=""../../PhotoHandler.ashx?StudentID=")
            ' Sits between the two bound values: it ends the image URL with a fixed Size=M and
            ' opens the alt attribute.
            ctrl.SetStaticString(1, "&Size=M"" style=""border:4px solid white"" alt='Photo of ")
            ctrl.SetStaticString(2, "' /></a></td>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class=""mid--x""></td>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class=""botx--""></td>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class=""bot-x-""></td>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<td class=""bot--x""></td>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</tr>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & "</table>" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab & vbTab & "<hr />" & vbCrLf & _
                vbTab & vbTab & vbTab & vbTab)
            ' The bound parts are filled only when the FormView data-binds its item; before that
            ' they are empty.
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control3
            Return ctrl
        End Function

        Public Sub __DataBind__control3(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim Container As System.Web.UI.WebControls.FormView = CType(target.BindingContainer, System.Web.UI.WebControls.FormView)
            ' Page.Eval reads GetCurrent from the data item being bound, the FormView's row from
            ' ObjectDataSource1, and Convert.ToString turns Nothing into an empty string. For
            ' example, if GetCurrent gives S100, the tag renders
            ' src="../../PhotoHandler.ashx?StudentID=S100&Size=M" with alt 'Photo of S100'.
            target.SetDataBoundString(0, System.Convert.ToString(Me.Eval("GetCurrent"), System.Globalization.CultureInfo.CurrentCulture))
            ' The same expression is evaluated a second time for the alt text, so both slots
            ' always carry the same value.
            target.SetDataBoundString(1, System.Convert.ToString(Me.Eval("GetCurrent"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.Control)
            ' Runs each time the FormView instantiates its ItemTemplate, so each instance gets a
            ' new literal with its own DataBinding handler.
            Dim literal As System.Web.UI.DataBoundLiteralControl = __BuildControl__control3()
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlfmViewPassport() As System.Web.UI.WebControls.FormView
            Dim ctrl As New System.Web.UI.WebControls.FormView()
            fmViewPassport = ctrl
            ctrl.TemplateControl = Me
            ' The skin is applied first so the properties set after it override the theme's
            ' values.
            ctrl.ApplyStyleSheetSkin(Me)
            ' The second argument is Nothing, so the template gives no way to read two-way bound
            ' values back from the item.
            ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control2), Nothing)
            ctrl.ID = "fmViewPassport"
            ctrl.CellPadding = 0
            ctrl.BorderWidth = New System.Web.UI.WebControls.Unit(0.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ' Resolved by ID when binding happens, so it must stay equal to ObjectDataSource1's ID
            ' below; with DataSourceID set, the FormView binds by itself without an explicit
            ' DataBind call.
            ctrl.DataSourceID = "ObjectDataSource1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlupStdPic() As System.Web.UI.WebControls.FileUpload
            Dim ctrl As New System.Web.UI.WebControls.FileUpload()
            upStdPic = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "upStdPic"
            ' A fixed 16-pixel width, set after the skin so it wins over any width the theme
            ' gives.
            ctrl.Width = New System.Web.UI.WebControls.Unit(16.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlcuVal() As System.Web.UI.WebControls.CustomValidator
            Dim ctrl As New System.Web.UI.WebControls.CustomValidator()
            cuVal = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "cuVal"
            ctrl.ErrorMessage = "Image size should not be greater than 4MB"
            ' Links the validator to the upload by ID. With ControlToValidate set and an empty
            ' value, a CustomValidator counts as valid without raising ServerValidate, so
            ' checkFile runs only when a file name is posted.
            ctrl.ControlToValidate = "upStdPic"
            ' The group upload matches only btnSubmit, so Submit triggers this check, while
            ' Previous, which has no group, does not.
            ctrl.ValidationGroup = "upload"
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)
            ' Through the validator's Label base, this inner literal becomes its Text, shown in
            ' place on failure; ErrorMessage is what a validation summary would show.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                Image size should not be greater than 4MB" & vbCrLf & "                "))
            ' checkFile, in the inherited class, decides whether the posted file passes.
            AddHandler ctrl.ServerValidate, AddressOf checkFile
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnPrev() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnPrev = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnPrev"
            ctrl.Text = "Previous"
            ctrl.CssClass = "button"
            ' Previous has no validation group, so clicking it never runs the size check before
            ' btnPrev_Click.
            AddHandler ctrl.Click, AddressOf btnPrev_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSubmit() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnSubmit = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSubmit"
            ctrl.Text = "Submit"
            ctrl.CssClass = "button"
            ctrl.ValidationGroup = "upload"
            ' The Click event is raised even when cuVal fails, so btnSubmit_Click has to test
            ' Page.IsValid to respect the result.
            AddHandler ctrl.Click, AddressOf btnSubmit_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.ControlParameter
            Dim param As New System.Web.UI.WebControls.ControlParameter()
            ' At select time this reads hdnStudentID.Value and passes it as the String parameter
            ' picID; the ControlID must match the hidden field's ID and the name must match
            ' GetCurrentPic's parameter.
            param.ControlID = "hdnStudentID"
            param.Name = "picID"
            param.PropertyName = "Value"
            param.Type = System.TypeCode.String
            Return param
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.WebControls.ParameterCollection)
            Dim param As System.Web.UI.WebControls.ControlParameter = __BuildControl__control5()
            __ctrl.Add(param)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlObjectDataSource1() As System.Web.UI.WebControls.ObjectDataSource
            Dim ctrl As New System.Web.UI.WebControls.ObjectDataSource()
            ObjectDataSource1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ObjectDataSource1"
            ctrl.SelectMethod = "GetCurrentPic"
            ' The type and method are looked up by name at run time, so renaming either shows up
            ' only as an error when a request selects.
            ctrl.TypeName = "VelveRia.Classes.Utilities.GetUser"
            ' This setting affects only old-value parameters for updates and deletes; this source
            ' defines only a select method.
            ctrl.OldValuesParameterFormatString = "original_{0}"
            ' The select parameters are attached while the data source is built, before the
            ' FormView can ask it for data.
            __BuildControl__control4(ctrl.SelectParameters)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            ' Literals and controls are added in source order, and that order is the rendered HTML
            ' order.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim hiddenStudent As System.Web.UI.WebControls.HiddenField = __BuildControlhdnStudentID()
            parser.AddParsedSubObject(hiddenStudent)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim passportView As System.Web.UI.WebControls.FormView = __BuildControlfmViewPassport()
            parser.AddParsedSubObject(passportView)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""admintable"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim picUpload As System.Web.UI.WebControls.FileUpload = __BuildControlupStdPic()
            parser.AddParsedSubObject(picUpload)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim sizeValidator As System.Web.UI.WebControls.CustomValidator = __BuildControlcuVal()
            parser.AddParsedSubObject(sizeValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td align=""right"">" & vbCrLf & "            "))
            Dim prevButton As System.Web.UI.WebControls.Button = __BuildControlbtnPrev()
            parser.AddParsedSubObject(prevButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim submitButton As System.Web.UI.WebControls.Button = __BuildControlbtnSubmit()
            parser.AddParsedSubObject(submitButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    "))
            ' Placing the data source after the FormView is fine because DataSourceID is looked up
            ' when binding, not while the tree is built.
            Dim dataSource As System.Web.UI.WebControls.ObjectDataSource = __BuildControlObjectDataSource1()
            parser.AddParsedSubObject(dataSource)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_students_stdpic_aspx)
            ' MasterPageFile may only be set before or during PreInit; FrameworkInitialize runs
            ' earlier, so this assignment is allowed.
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "Untitled Page"
            ' Runs before any binding, so the CurrentCulture used by Convert.ToString in
            ' __DataBind__control3 is whatever InitializeCulture sets.
            Me.InitializeCulture()
            ' Region names must equal ContentPlaceHolder IDs in iRecord.master; a name with no
            ' match raises an error when the master page is applied.
            Me.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Me.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            ' Outside the Content regions a page with a master page may hold only whitespace,
            ' which is all these two literals contain.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base setup runs first, and the string resource pointer is set before the tree build,
            ' which may read literal markup through it.
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so later reads of Form, QueryString or Cookies throw if
            ' they hold markup-like input.
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed value for this page type; view state checks use it, so changing it makes
            ' view state from earlier renders fail those checks.
            Return -1237970558
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' The handler entry point for this URL; it only passes the request to the page
            ' lifecycle in the base class.
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
