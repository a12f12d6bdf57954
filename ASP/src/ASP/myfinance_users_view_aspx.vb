' Builds the page at ~/myFinance/Users/View.aspx, which shows a grid of users in Finance.master's
' mainContent slot and leaves the headContent slot holding only a line break. FrameworkInitialize
' sets the string resource, builds the tree and attaches the file dependencies that the
' constructor gathered once for all instances. The grid shows user ID, name and last login date.
' Each row's Delete link asks the browser for confirmation and then raises RowDeleting, which
' grd_Delete on the base class handles.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    Public Class myfinance_users_view_aspx
        Inherits myFinance_Users_View
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared by all instances: the first constructor call fills the dependency list and later
        ''' ones reuse it.
        ''' </summary>
        Private Shared initialized As Boolean
        Private Shared stringResource As Object
        Private Shared fileDependencies As Object

        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myFinance/Users/View.aspx"
            If Not initialized Then
                stringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/myFinance/Users/View.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.vb"
                dependencies(3) = "~/myFinance/Users/View.aspx.vb"
                fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' The timeout is in seconds, about 347 days, so requests are in effect never timed
            ' out. It is set on every instance.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        Private Sub BuildHeadContent(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        Private Function BuildUserIdField() As BoundField
            Dim field As New BoundField()
            ' Each bound row must have a UserID column, or binding throws. The same holds for
            ' UserName and LastLoginDate below.
            field.DataField = "UserID"
            field.HeaderText = "User ID"
            Return field
        End Function

        Private Function BuildUserNameField() As BoundField
            Dim field As New BoundField()
            field.DataField = "UserName"
            field.HeaderText = "User Name"
            Return field
        End Function

        Private Function BuildLastLoginField() As BoundField
            Dim field As New BoundField()
            field.DataField = "LastLoginDate"
            field.HeaderText = "Last Login Date"
            Return field
        End Function

        Private Function BuildDeleteButton() As LinkButton
            Dim button As New LinkButton()
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "lbtDelete"
            ' Inside the grid, CommandName Delete makes a click raise the grid's RowDeleting event
            ' for that row instead of a Click handler.
            button.CommandName = "Delete"
            button.CausesValidation = False
            button.Text = "Delete"
            ' If the user cancels the confirm dialog, the script returns false and the postback
            ' does not happen.
            button.OnClientClick = "return confirm('Are you certain you want to delete this User?');"
            Return button
        End Function

        Private Sub BuildDeleteTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim button As LinkButton = BuildDeleteButton()
            parser.AddParsedSubObject(button)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        Private Function BuildDeleteField() As TemplateField
            Dim field As New TemplateField()
            ' The template runs once per data row, so each row gets its own lbtDelete. The IDs
            ' stay unique because each row is its own naming container. No extract method is
            ' passed, so the template returns no two-way bound values.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildDeleteTemplate), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        Private Sub BuildGridColumns(ByVal columns As DataControlFieldCollection)
            Dim userIdField As BoundField = BuildUserIdField()
            columns.Add(userIdField)
            Dim userNameField As BoundField = BuildUserNameField()
            columns.Add(userNameField)
            Dim lastLoginField As BoundField = BuildLastLoginField()
            columns.Add(lastLoginField)
            Dim deleteField As TemplateField = BuildDeleteField()
            columns.Add(deleteField)
        End Sub

        Private Function BuildGrid() As GridView
            Dim grid As New GridView()
            grd = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grd"
            ' Only the four columns built here are shown; any other columns in the data are
            ' ignored.
            grid.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "UserID"
            ' UserID is kept per row in DataKeys, so grd_Delete can read the clicked row's key
            ' even though no control displays it.
            grid.DataKeyNames = keyNames
            BuildGridColumns(grid.Columns)
            ' On a grid with no data source control, a delete with no RowDeleting handler throws,
            ' so this wiring is required for the Delete links.
            AddHandler grid.RowDeleting, AddressOf grd_Delete
            Return grid
        End Function

        Private Sub BuildMainContent(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table>" & vbCrLf & "        <tr>" & vbCrLf & "            <td valign=""top"">" & vbCrLf & "                "))
            Dim grid As GridView = BuildGrid()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        Private Sub BuildControlTree(ByVal target As myfinance_users_view_aspx)
            target.MasterPageFile = "~/myFinance/Finance.master"
            target.Title = "Untitled Page"
            Me.InitializeCulture()
            ' Both names must match ContentPlaceHolder IDs in Finance.master, or the page throws
            ' on load.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildHeadContent)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildMainContent)))
            Dim parser As IParserAccessor = target
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(fileDependencies)
            ' Request validation is on, so reading markup-like form or query values throws.
            MyBase.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed value that identifies this page type when the framework checks posted view
            ' state.
            Return 479808601
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
