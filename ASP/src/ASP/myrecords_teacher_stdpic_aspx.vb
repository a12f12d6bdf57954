' Builds a photo upload page under the iRecord master, with a hidden ID field, a FormView showing
' the current photo, a file upload, and Previous and Submit buttons. The hidden field's Value goes
' to ObjectDataSource1 as picID for GetCurrentPic. The FormView's item template writes an image
' whose URL passes the bound GetCurrent value to PhotoHandler.ashx as TeacherID. No validator is
' attached to the upload control. FrameworkInitialize builds the tree on each request, then
' registers the four file dependencies and turns on request validation.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_teacher_stdpic_aspx
        Inherits Global.myRecords_Teacher_StdPic
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Marks that the shared fields below are filled, so only the first constructed instance
        ''' runs the setup block.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped dependency list that FrameworkInitialize attaches to each request.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myRecords/Teacher/StdPic.aspx"
            ' Unsynchronised: early concurrent requests may each fill the shared fields, with the
            ' same result.
            If Not __initialized Then
                __stringResource = Nothing
                ' Four slots, indices 0 to 3, for the page, the master and their two code files.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Teacher/StdPic.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Teacher/StdPic.aspx.cs"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Timeout in seconds, about 347 days, reapplied on each construction.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The head region gets only this heading text.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    Upload Passport Picture" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnStudentID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            ' The inherited field gives inherited code access to the ID that feeds picID, even
            ' though the image URL names it TeacherID.
            hdnStudentID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnStudentID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.DataBoundLiteralControl
            ' Three static parts and two bound parts interleave as static 0, bound 0, static 1,
            ' bound 1, static 2, which puts bound 0 in the URL query and bound 1 in the alt text.
            Dim ctrl As New System.Web.UI.DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ' StrDup(n, vbTab) yields n tab characters, so the indents of 4 to 8 tabs are
            ' whitespace only and do not change what the browser draws.
            ctrl.SetStaticString(0, vbCrLf & StrDup(5, vbTab) & "<table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""photo-frame"">" &
                vbCrLf & StrDup(6, vbTab) & "<tr>" &
                vbCrLf & StrDup(7, vbTab) & "<td class=""topx--""></td>" &
                vbCrLf & StrDup(7, vbTab) & "<td class=""top-x-""></td>" &
                vbCrLf & StrDup(7, vbTab) & "<td class=""top--x""></td>" &
                vbCrLf & StrDup(6, vbTab) & "</tr>" &
                vbCrLf & StrDup(6, vbTab) & "<tr>" &
                vbCrLf & StrDup(7, vbTab) & "<td class=""midx--""></td>" &
                vbCrLf & StrDup(7, vbTab) & "<td><a href='#'>" &
                vbCrLf & StrDup(8, vbTab) & "<img src=""../../PhotoHandler.ashx?TeacherID=")
            ' Closes the image URL with the fixed Size=M and opens the alt attribute for the
            ' second bound value.
            ctrl.SetStaticString(1, "&Size=M"" style=""border:4px solid white"" alt='Photo of ")
            ctrl.SetStaticString(2, "' /></a></td>" &
                vbCrLf & StrDup(7, vbTab) & "<td class=""mid--x""></td>" &
                vbCrLf & StrDup(6, vbTab) & "</tr>" &
                vbCrLf & StrDup(6, vbTab) & "<tr>" &
                vbCrLf & StrDup(7, vbTab) & "<td class=""botx--""></td>" &
                vbCrLf & StrDup(7, vbTab) & "<td class=""bot-x-""></td>" &
                vbCrLf & StrDup(7, vbTab) & "<td class=""bot--x""></td>" &
                vbCrLf & StrDup(6, vbTab) & "</tr>" &
                vbCrLf & StrDup(5, vbTab) & "</table>" &
                vbCrLf & StrDup(5, vbTab) & "<hr />" &
                vbCrLf & StrDup(4, vbTab))
            ' Until the FormView data-binds, the two bound parts stay empty.
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control3
            Return ctrl
        End Function

        Public Sub __DataBind__control3(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim container As System.Web.UI.WebControls.FormView = CType(target.BindingContainer, System.Web.UI.WebControls.FormView)
            ' Page.Eval takes GetCurrent from the FormView's current data item, and a Nothing
            ' result becomes an empty string. For example, GetCurrent = T7 renders
            ' src="../../PhotoHandler.ashx?TeacherID=T7&Size=M" and alt 'Photo of T7'.
            target.SetDataBoundString(0, System.Convert.ToString(Me.Eval("GetCurrent"), System.Globalization.CultureInfo.CurrentCulture))
            ' Evaluated again for the alt text, so the URL value and the alt text always match.
            target.SetDataBoundString(1, System.Convert.ToString(Me.Eval("GetCurrent"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.Control)
            ' Each time the ItemTemplate is instantiated, this creates a new literal with its own
            ' binding handler.
            Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control3()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlfmViewPassport() As System.Web.UI.WebControls.FormView
            Dim ctrl As New System.Web.UI.WebControls.FormView()
            fmViewPassport = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' No extraction method is given, so the template supports display only, with no
            ' two-way binding.
            ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control2), Nothing)
            ctrl.ID = "fmViewPassport"
            ctrl.CellPadding = 0
            ctrl.BorderWidth = New System.Web.UI.WebControls.Unit(0.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ' Must match ObjectDataSource1's ID; with DataSourceID set, the FormView selects and
            ' binds on its own.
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
            ' The 16-pixel width is set after the skin, so it overrides any width from the theme.
            ctrl.Width = New System.Web.UI.WebControls.Unit(16.0R, System.Web.UI.WebControls.UnitType.Pixel)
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
            ' Previous carries no validation group and goes to btnPrev_Click.
            AddHandler ctrl.Click, AddressOf Me.btnPrev_Click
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
            ' No validation group is set and no validator watches upStdPic, so btnSubmit_Click
            ' receives the posted file without any page-level check.
            AddHandler ctrl.Click, AddressOf Me.btnSubmit_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.ControlParameter
            Dim parameter As New System.Web.UI.WebControls.ControlParameter()
            ' The value comes from the control with ID hdnStudentID; the ControlID has to match
            ' that ID exactly, and picID has to match GetCurrentPic's parameter name.
            parameter.ControlID = "hdnStudentID"
            parameter.Name = "picID"
            parameter.PropertyName = "Value"
            ' The hidden field's text is passed as a String with no conversion.
            parameter.Type = System.TypeCode.String
            Return parameter
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.WebControls.ParameterCollection)
            Dim parameter As System.Web.UI.WebControls.ControlParameter = Me.__BuildControl__control5()
            __ctrl.Add(parameter)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlObjectDataSource1() As System.Web.UI.WebControls.ObjectDataSource
            Dim ctrl As New System.Web.UI.WebControls.ObjectDataSource()
            ObjectDataSource1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ObjectDataSource1"
            ctrl.SelectMethod = "GetCurrentPic"
            ' The type and method are resolved by name when a select runs, so a rename of either
            ' surfaces only at request time.
            ctrl.TypeName = "VelveRia.Classes.Utilities.GetUser"
            ' This format applies only to old-value parameters for updates and deletes, and this
            ' source declares only a select.
            ctrl.OldValuesParameterFormatString = "original_{0}"
            ' The parameter is attached before any select can run.
            Me.__BuildControl__control4(ctrl.SelectParameters)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Children are added in source order, which is the order they render.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim hiddenField As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnStudentID()
            parser.AddParsedSubObject(hiddenField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim formView As System.Web.UI.WebControls.FormView = Me.__BuildControlfmViewPassport()
            parser.AddParsedSubObject(formView)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""admintable"">" &
                vbCrLf & "        <tr>" &
                vbCrLf & "            <td>" &
                vbCrLf & "                "))
            ' Unlike the student photo page, the upload cell holds only the FileUpload, with no
            ' validator beside it.
            Dim fileUpload As System.Web.UI.WebControls.FileUpload = Me.__BuildControlupStdPic()
            parser.AddParsedSubObject(fileUpload)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" &
                vbCrLf & "        </tr>" &
                vbCrLf & "        <tr>" &
                vbCrLf & "            <td align=""right"">" &
                vbCrLf & "            "))
            Dim prevButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnPrev()
            parser.AddParsedSubObject(prevButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim submitButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnSubmit()
            parser.AddParsedSubObject(submitButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" &
                vbCrLf & "        </tr>" &
                vbCrLf & "    </table>" &
                vbCrLf & "    "))
            ' Added last, but the FormView finds it by ID at binding time, so its position does
            ' not matter.
            Dim dataSource As System.Web.UI.WebControls.ObjectDataSource = Me.__BuildControlObjectDataSource1()
            parser.AddParsedSubObject(dataSource)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_teacher_stdpic_aspx)
            ' Setting the master here is allowed because this runs before PreInit completes.
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "Untitled Page"
            ' Sets the culture before any binding, so Convert.ToString in __DataBind__control3
            ' formats with it.
            Me.InitializeCulture()
            ' headContent and mainContent must exist as ContentPlaceHolder IDs in iRecord.master.
            Me.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Only whitespace sits outside the Content regions, which is all a page with a master
            ' page may have there.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Runs before the tree build so any resource-based literal could be read; the resource
            ' here is Nothing.
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so later reads of form, query and cookie values throw
            ' on markup-like input.
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A constant identifying this page type in view state checks; changing it rejects view
            ' state posted from earlier renders.
            Return 59681220
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Forwards the request to the base page lifecycle unchanged.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
