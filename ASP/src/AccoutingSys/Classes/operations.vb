' Thin wrappers for login, user information, screen privileges, planner IDs, tokens and chat,
' where each public method creates a new helper object (AdminLogin, UserLogin, GeneralInf,
' UserRoles, UserPrivilege, a planner class or Chat) and forwards its arguments to it. Most
' methods return the helper's result unchanged. doLogin and doChatLogin also copy fields of the
' matched user into the ASP.NET session, so code that reads those session keys relies on an
' earlier successful login call. getOfflineUser picks one row at random from the helper's table.
' The operations instance itself holds no state between calls.
Imports Microsoft.VisualBasic
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Data
Imports System.Linq

Namespace AccoutingSys.Classes
Partial Public Class operations

    ''' <summary>
    ''' Returns the admin id, or "" when no admin matches. VB string comparison treats Nothing as
    ''' equal to "", so a Nothing from getAdminId also comes back as "" rather than Nothing.
    ''' </summary>
    Public Function doAdminLogin(ByVal UserName As String, ByVal UserPass As String) As String

        Dim cProcess As New AdminLogin

        Dim userid As String

        userid = cProcess.getAdminId(UserName, UserPass)

        If userid <> "" Then

            Return userid

        Else

            Return ""

        End If

    End Function

    ''' <summary>
    ''' Checks the credentials through UserLogin and returns "" when no user object comes back. On
    ''' success it stores the user's profile and permission flags in the session, then returns the
    ''' id.
    ''' </summary>
    Public Function doLogin(ByVal UserName As String, ByVal UserPass As String) As String

        Dim cProcess As New UserLogin

        Dim usersobj As Users_Classes
        Dim userid As String

        usersobj = cProcess.getUserObj(UserName, UserPass)

        If Not usersobj Is Nothing Then

            userid = usersobj.getId()

            ' These writes overwrite values left in the same session by an earlier login. A failed
            ' call skips this block, so whatever the session already held stays in place.
            HttpContext.Current.Session("Unicode") = usersobj.getUnicode()
            HttpContext.Current.Session("FullName") = usersobj.getFullName()
            HttpContext.Current.Session("JobDesc") = usersobj.getJobDescription()
            HttpContext.Current.Session("IsFirstLoginFlag") = usersobj.getIsFirstLoginFlag()
            HttpContext.Current.Session("CreateUserFlag") = usersobj.getCreateUserFlag()
            HttpContext.Current.Session("PlannerFlag") = usersobj.getPlannerFlag()
            HttpContext.Current.Session("KPIsFlag") = usersobj.getKPIsFlag()

            Return userid

        Else

            Return ""

        End If

    End Function

    ''' <summary>
    ''' Looks the user up by name alone, with no password. Only Unicode and FullName are written to
    ''' the session, so flag keys set by an earlier doLogin keep their values.
    ''' </summary>
    Public Function doChatLogin(ByVal UserName As String) As String

        Dim usersobj As Users_Classes
        Dim cProcess As New UserLogin
        Dim userid As String

        usersobj = cProcess.getChatUserObj(UserName)

        If Not usersobj Is Nothing Then

            userid = usersobj.getId()

            HttpContext.Current.Session("Unicode") = usersobj.getUnicode()
            HttpContext.Current.Session("FullName") = usersobj.getFullName()

            Return userid

        Else

            Return ""

        End If

    End Function

    ''' <summary>
    ''' Returns whatever string AdminLogin builds for this admin id.
    ''' </summary>
    Public Function getAdminInfo(ByVal adminid As String) As String

        Dim docProcess As New AdminLogin

        Return docProcess.getAdminInfo(adminid)

    End Function

    Public Function getUserInfo(ByVal userid As String) As String

        Dim docProcess As New UserLogin
        Return docProcess.getUserInfo(userid)

    End Function

    ''' <summary>
    ''' Forwards to UserLogin.getLoggedUserInfo, a separate call from getUserInfo above.
    ''' </summary>
    Public Function getLoggedUserInfo(ByVal userid As String) As String

        Dim docProcess As New UserLogin

        Return docProcess.getLoggedUserInfo(userid)

    End Function

    ''' <summary>
    ''' Although the name says user, this check is sent to AdminLogin with an admin id, and its
    ''' integer result is passed back unchanged.
    ''' </summary>
    Public Function checkUserPassword(ByVal adminid As String, ByVal pass As String) As Integer

        Dim docProcess As New AdminLogin

        Return docProcess.checkUserPassword(adminid, pass)

    End Function

    ''' <summary>
    ''' Forwards to UserLogin. The meaning of the integer comes from that helper.
    ''' </summary>
    Public Function checkUserFLoginFlag(ByVal userid As String, ByVal pass As String) As Integer

        Dim docProcess As New UserLogin

        Return docProcess.checkUserFLoginFlag(userid, pass)

    End Function

#Region "General Information"

    Public Function checkUserExist(ByVal user As String, ByVal unicode As String) As Integer

        Dim docProcess As New GeneralInf
        Dim flag As Integer

        ' The helper's code is returned as it stands, with no mapping.
        flag = docProcess.checkUserExist(user, unicode)

        'if there >> not exist the username in db >> return (zero)

        'if there >> exist the username in db with prev unicode >> return (one)

        'if there >> exist the username in db without prev unicode >> return (two)

        Return flag

    End Function

    ''' <summary>
    ''' Passes all five values to GeneralInf in one call and returns its integer flag without
    ''' checking it.
    ''' </summary>
    Public Function updateUserInf(ByVal user As String, ByVal unicode As String, ByVal fullname As String, ByVal jobDesc As String, ByVal pass As String) As Integer

        Dim docProcess As New GeneralInf

        Dim flag As Integer

        flag = docProcess.updateUserInf(user, unicode, fullname, jobDesc, pass)

        Return flag

    End Function

#End Region

#Region "User Privilege"

    ''' <summary>
    ''' Nothing is returned, so a caller cannot tell from here whether the role was added.
    ''' </summary>
    Public Sub AddUserRole(ByVal obj As UsersRoles_Classes)

        Dim docProcess As New UserRoles

        docProcess.AddUserRole(obj)

    End Sub

    ''' <summary>
    ''' Several queries come in pairs: the plain form returns a DataSet, and the JQ form returns a
    ''' string built by the same UserPrivilege helper.
    ''' </summary>
    Public Function getUserPrivilege(ByVal user_privilege As String) As DataSet

        Dim docProcess As New UserPrivilege
        Return docProcess.getUserPrivilege(user_privilege)

    End Function

    Public Function getUserPrivilegeJQ(ByVal user_privilege As String) As String

        Dim docProcess As New UserPrivilege
        Return docProcess.getUserPrivilegeJQ(user_privilege)

    End Function

    ''' <summary>
    ''' The first, second and default privilege lookups each create their own UserPrivilege instance
    ''' and return its integer unchanged.
    ''' </summary>
    Public Function getFirstUserPrivilege(ByVal userid As String) As Integer

        Dim docProcess As New UserPrivilege
        Return docProcess.getFirstUserPrivilege(userid)

    End Function

    Public Function getSecondUserPrivilege(ByVal userid As String) As Integer

        Dim docProcess As New UserPrivilege
        Return docProcess.getSecondUserPrivilege(userid)

    End Function

    Public Function getUserDefaultPrivilege(ByVal userid As String) As Integer

        Dim docProcess As New UserPrivilege
        Return docProcess.getUserDefaultPrivilege(userid)

    End Function

    Public Function getUserPrivilegeName(ByVal privilegeid As String) As String

        Dim docProcess As New UserPrivilege
        Return docProcess.getUserPrivilegeName(privilegeid)

    End Function

    Public Function getUserPrivilegeScreens(ByVal parent As Integer, ByVal userid As String) As DataSet

        Dim docProcess As New UserPrivilege
        Return docProcess.getUserPrivilegeScreens(parent, userid)

    End Function

    ''' <summary>
    ''' Forwards existParent, parent, userid and screensList in the same order they are received.
    ''' </summary>
    Public Function getUserMainSubScreens(ByVal existParent As Integer, ByVal parent As Integer, ByVal userid As String, ByVal screensList As String) As DataSet

        Dim docProcess As New UserPrivilege
        Return docProcess.getUserMainSubScreens(existParent, parent, userid, screensList)

    End Function

    ''' <summary>
    ''' The same parent and user arguments as getUserPrivilegeScreens, sent to a different
    ''' UserPrivilege query.
    ''' </summary>
    Public Function getUserPrivilegeScreensWithoutCheck(ByVal parent As Integer, ByVal userid As String) As DataSet

        Dim docProcess As New UserPrivilege
        Return docProcess.getUserPrivilegeScreensWithoutCheck(parent, userid)

    End Function


    Public Function getScreens(ByVal parent As Integer) As DataSet

        Dim docProcess As New UserPrivilege
        Return docProcess.getScreens(parent)

    End Function


    Public Function getChildScreens(ByVal username As String) As DataSet

        Dim docProcess As New UserPrivilege
        Return docProcess.getChildScreens(username)

    End Function

    Public Function getChildScreensJQ(ByVal username As String) As String

        Dim docProcess As New UserPrivilege
        Return docProcess.getChildScreensJQ(username)

    End Function

    Public Function getAllChildScreensJQ() As String

        Dim docProcess As New UserPrivilege
        Return docProcess.getAllChildScreensJQ()

    End Function


    Public Function getParentScreens(ByVal user_privilege As String) As DataSet

        Dim docProcess As New UserPrivilege
        Return docProcess.getParentScreens(user_privilege)

    End Function

    Public Function getParentScreensJQ(ByVal user_privilege As String) As String

        Dim docProcess As New UserPrivilege
        Return docProcess.getParentScreensJQ(user_privilege)

    End Function

    Public Function getAllParentScreensJQ() As String

        Dim docProcess As New UserPrivilege
        Return docProcess.getAllParentScreensJQ()

    End Function


    ''' <summary>
    ''' screens_list is passed through as a string, so its format is set by the UserPrivilege
    ''' helper.
    ''' </summary>
    Public Function getExistScreens(ByVal parent As Integer, ByVal screens_list As String) As DataSet

        Dim docProcess As New UserPrivilege
        Return docProcess.getExistScreens(parent, screens_list)

    End Function

    Public Function getExistScreensJQ(ByVal parent As Integer, ByVal screens_list As String) As String

        Dim docProcess As New UserPrivilege
        Return docProcess.getExistScreensJQ(parent, screens_list)

    End Function

#End Region

#Region "Planners"

    ''' <summary>
    ''' Each latest-ID lookup below goes to a different planner helper (MainPlanner, SubPlanner,
    ''' PMonth, PLast3Months) and returns its string.
    ''' </summary>
    Public Function getCategoriesActiveIDs() As String

        Dim cProcess As New MainPlanner

        Return cProcess.getCategoriesActiveIDs()

    End Function

    Public Function getLatestMPID() As String

        Dim cProcess As New MainPlanner

        Return cProcess.getLatestMPID()

    End Function

    Public Function getLatestSPID() As String

        Dim cProcess As New SubPlanner

        Return cProcess.getLatestSPID()

    End Function

    Public Function getLatestPMID() As String

        Dim cProcess As New PMonth

        Return cProcess.getLatestPMID()

    End Function

    Public Function getLatestLAPID() As String

        Dim cProcess As New PLast3Months

        Return cProcess.getLatestLAPID()

    End Function

#End Region

#Region "Tokens"

    ''' <summary>
    ''' Reads the token value through GeneralInf and returns it as a string.
    ''' </summary>
    Public Function getTokenValue() As String

        Dim cProcess As New GeneralInf

        Return cProcess.getTokenValue()

    End Function

#End Region

#Region "chat"

    ''' <summary>
    ''' Returns the Chat helper's DataTable as it stands.
    ''' </summary>
    Public Function getUserData(ByVal userid As String) As DataTable
        Dim docProcess As New Chat
        Return docProcess.getUserData(userid)
    End Function

    ''' <summary>
    ''' Asks Chat for candidate rows in the given department and returns the ID of one of them, or
    ''' "" when there are none.
    ''' </summary>
    Public Function getOfflineUser(ByVal userdept As String) As String

        Dim docProcess As New Chat
        Dim dt As DataTable

        dt = docProcess.getOfflineUser(userdept)

        ' With zero rows there is no index to pick, so "" is returned before any random index is
        ' computed.
        If dt.Rows.Count < 1 Then

            Return ""

        Else

            'get random online user from the same department
            'choose random user from the list
            Dim min, max As Integer

            min = 0
            ' max is the last valid row index. With 4 rows, min = 0 and max = 3.
            max = dt.Rows.Count - 1

            ' Rnd() gives a value in [0, 1), so (3 - 0 + 1) * Rnd() falls in [0, 4) and Int floors
            ' it to 0, 1, 2 or 3. That is always a valid row. The ID field is converted to the
            ' String return type.
            Return dt.Rows(CInt(Int((max - min + 1) * Rnd() + min)))("ID")

        End If

    End Function

    ''' <summary>
    ''' Changes the user's chat status through Chat. No result is returned.
    ''' </summary>
    Public Sub ChangeToOnline(ByVal userid As String)
        Dim docProcess As New Chat
        docProcess.ChangeToOnline(userid)
    End Sub

    ''' <summary>
    ''' The counterpart of ChangeToOnline, using its own Chat instance.
    ''' </summary>
    Public Sub ChangeToOffline(ByVal userid As String)
        Dim docProcess As New Chat
        docProcess.ChangeToOffline(userid)
    End Sub

#End Region

End Class
End Namespace
