Imports System.IO
Imports System.Web.Hosting
Imports System.Web.Security
Imports VelveRia.Classes.Security
Imports VelveRia.Classes.Utilities

''' <summary>
''' Makes the school's first administrator, which no page can: adding a user needs a signed-in one.
''' The account is made by the program's own SysUsers.CreateUser inside the site's application domain,
''' so that its web.config applies: the password is stored encrypted with the site's machine key, in
''' the database its connection string names, as the first school's user with the Administrator profile.
''' Usage: AddAdmin.exe webroot userID password [fullName] [email] [question] [answer]
''' </summary>
Module AddAdmin
    Function Main(ByVal args As String()) As Integer
        If args.Length < 3 Then
            Console.Error.WriteLine("usage: AddAdmin.exe webroot userID password [fullName] [email] [question] [answer]")
            Return 2
        End If
        Dim root As String = Path.GetFullPath(args(0))
        ' The application domain loads this assembly from the site's bin folder.
        Dim self As String = GetType(AdminMaker).Assembly.Location
        File.Copy(self, Path.Combine(root, "bin", Path.GetFileName(self)), True)

        ' A compilation folder of its own: Mono clears the folder of each application domain it starts on a web
        ' root, and a site already running on this one compiles its pages there.
        Environment.SetEnvironmentVariable("__MONO_DOMAIN_ID_SUFFIX", "AddAdmin")
        Dim maker As AdminMaker = CType(ApplicationHost.CreateApplicationHost(GetType(AdminMaker), "/", root), AdminMaker)
        Dim status As MembershipCreateStatus = maker.Create(args(1), args(2), Arg(args, 3, args(1)), Arg(args, 4, ""), Arg(args, 5, ""), Arg(args, 6, ""))
        Console.WriteLine(args(1) & ": " & status.ToString())
        Return If(status = MembershipCreateStatus.Success, 0, 1)
    End Function

    Private Function Arg(ByVal args As String(), ByVal index As Integer, ByVal fallback As String) As String
        Return If(args.Length > index, args(index), fallback)
    End Function
End Module

Public Class AdminMaker
    Inherits MarshalByRefObject

    Public Function Create(ByVal userID As String, ByVal password As String, ByVal fullName As String, _
                           ByVal email As String, ByVal question As String, ByVal answer As String) As MembershipCreateStatus
        Dim status As New MembershipCreateStatus
        Dim schoolID As String = New school().getSchoolID()
        Call New SysUsers().CreateUser(userID, fullName, schoolID, password, email, question, answer, True, Nothing, "Administrator", status)
        Return status
    End Function
End Class
