' Builds a printable list of the items one library member has checked out. During PreInit the
' member ID is read from the "MbrID" query string value. That ID drives two steps in order: header
' labels are filled from the member record and its member type, then a stored procedure's rows are
' bound to the checkout grid.
Imports System.Data.SqlClient
Imports VelveRia
Imports VelveRia.Classes.Data.Library
Imports VelveRia.Classes.Utilities.Services

Public Class myLibrary_Circulation_MemPrint
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Head1 As Global.System.Web.UI.HtmlControls.HtmlHead
    Protected lblTitle As Global.System.Web.UI.WebControls.Label
    Protected lblDate As Global.System.Web.UI.WebControls.Label
    Protected lblMember As Global.System.Web.UI.WebControls.Label
    Protected lblCardNo As Global.System.Web.UI.WebControls.Label
    Protected lblClass As Global.System.Web.UI.WebControls.Label
    Protected grdCheckoutList As Global.System.Web.UI.WebControls.GridView
    Protected form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' All loading happens here rather than in the empty Page_Load, and both steps receive the same
    ''' unvalidated query string value.
    ''' </summary>
    Protected Sub Page_PreInit(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim MemID As String
        MemID = Request.QueryString("MbrID")
        getMemInfo(MemID)
        FillCheckoutBibs(grdCheckoutList, MemID)
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub getMemInfo(ByVal MemID As String)
        Dim objMem As VelveRia.Classes.Data.Library.Members
        Dim objMemType As VelveRia.Classes.Data.Library.MemberTypes
        objMem = VelveRia.Classes.Data.Library.Members.Get(MemID)
        ' For example, LastName "Smith", FirstName "Ann" and an empty OtherName give "Checkouts
        ' for Smith, Ann " with a trailing space.
        Page.Title = "Checkouts for " & objMem.LastName & ", " & objMem.FirstName & " " & objMem.OtherName
        lblTitle.Text = "Checkouts for " & objMem.LastName & ", " & objMem.FirstName & " " & objMem.OtherName
        ' The timestamp uses the server's clock and current culture format.
        lblDate.Text = Date.Now.ToString
        lblMember.Text = objMem.LastName & ", " & objMem.FirstName & " " & objMem.OtherName
        lblCardNo.Text = objMem.MemberID
        ' A second lookup turns the member's type code into the class description.
        objMemType = MemberTypes.Get(objMem.MemberType)
        lblClass.Text = objMemType.Description
    End Sub

    Private Sub FillCheckoutBibs(ByVal gridData As System.Web.UI.WebControls.GridView, ByVal memID As String)
        Dim objData As New DataUtil()
        Dim dt As DataTable
        Dim sql As String

        sql = "[iLibrary].[uiCheckedOutBibs]"


        ' The member ID is passed as the @MemberID parameter rather than joined into the SQL text.
        dt = objData.fetchStoredProc(sql, "@MemberID", memID)

        ' If the procedure returns no rows, the grid shows this text instead of an empty table.
        gridData.EmptyDataText = "No Record Found"
        gridData.DataSource = dt
        gridData.DataBind()

    End Sub

    ''' <summary>
    ''' These typed accessors cast the current context's profile and application objects.
    ''' </summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property
End Class
