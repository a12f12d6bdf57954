''' <summary>Sign-in as a visitor goes through it: the start page, the password page, and where each ends.</summary>
<Collection("Site")>
Public Class SignInTests
    ''' <summary>
    ''' The fixture shared by the "Site" collection; every test builds its own Browser from its Url.
    ''' </summary>
    Private ReadOnly site As Site

    Public Sub New(ByVal site As Site)
        Me.site = site
    End Sub

    ''' <summary>Takes the user name on the start page and sends the password on the page it leads to.</summary>
    Private Function SignIn(ByVal b As Browser, ByVal userID As String, ByVal password As String) As Answer
        ' Starts on the start page with no earlier state, so every sign-in takes the whole
        ' two-step path.
        Dim start As Answer = b.Get("/Default.aspx")
        Dim toPassword As Answer = b.Post(start, New Dictionary(Of String, String) From {{"UserName", userID}, {"btnNext", "Next"}})
        ' Asserting the redirect here makes a broken first step fail at that step, not later on a
        ' missing password form.
        Assert.Equal("/iUserLog/iLogin.aspx", toPassword.LocationPath)
        Dim passwordPage As Answer = b.Get(toPassword.LocationPath)
        ' The answer to the password post is returned as it comes, and callers read its
        ' LocationPath or its Body.
        Return b.Post(passwordPage, New Dictionary(Of String, String) From {{"Password", password}, {"LoginButton", "Log In"}})
    End Function

    <Fact>
    Public Sub StartPageTakesTheUserNameAndLeadsToThePasswordPage()
        Dim b As New Browser(site.Url)
        Dim start As Answer = b.Get("/")
        Assert.Equal(200, start.Status)
        Dim toPassword As Answer = b.Post(start, New Dictionary(Of String, String) From {{"UserName", "kofi"}, {"btnNext", "Next"}})
        Assert.Equal("/iUserLog/iLogin.aspx", toPassword.LocationPath)

        Dim passwordPage As Answer = b.Get(toPassword.LocationPath)
        Assert.Equal(200, passwordPage.Status)
        Assert.Contains("Sample Secondary School", passwordPage.Body)
        ' Matches the input whose name ends in $UserName, then checks that it carries the typed
        ' name and cannot be edited.
        Dim userName As String = Text.RegularExpressions.Regex.Match(passwordPage.Body, "<input[^>]*\$UserName""[^>]*>").Value
        Assert.Contains("value=""kofi""", userName)
        Assert.Contains("disabled", userName)
    End Sub

    <Fact>
    Public Sub PasswordPageWithoutAUserNameSendsTheVisitorToTheStart()
        ' The password page, reached with no user name given first, sends the visitor back to the
        ' start.
        Assert.Equal("/Default.aspx", New Browser(site.Url).Get("/iUserLog/iLogin.aspx").LocationPath)
    End Sub

    <Fact>
    Public Sub VendorLoginEndsInTheVendorArea()
        Dim b As New Browser(site.Url)
        Dim answer As Answer = SignIn(b, "velveRia", "velveRia@company.example")
        Assert.Equal("/iAdmin/Default.aspx", answer.LocationPath)
        Assert.Equal(200, b.Get(answer.LocationPath).Status)
    End Sub

    <Fact>
    Public Sub SignInWithoutALicenceEndsOnTheTrialPageWithNoTicket()
        Dim b As New Browser(site.Url)
        Dim answer As Answer = SignIn(b, site.AdminID, Site.AdminPassword)
        Assert.Equal("/About/Trial.aspx", answer.LocationPath)
        Assert.Equal(200, b.Get(answer.LocationPath).Status)
        ' A protected page still sends this browser to the start page with its own path as
        ' ReturnUrl (the %2f are encoded slashes), which shows that no sign-in ticket was issued.
        Assert.Equal("/Default.aspx?ReturnUrl=%2fvelveRia%2fmyAdministrator%2fDefault.aspx", b.Get("/myAdministrator/Default.aspx").LocationPath)
    End Sub

    ''' <summary>The vendor saves a licence of the type on his licence page, its term ended a day ago.</summary>
    Private Sub SaveExpiredLicence(ByVal licType As String)
        ' Signs in as the vendor in a browser of its own, apart from the browsers the test signs
        ' in with.
        Dim b As New Browser(site.Url)
        SignIn(b, "velveRia", "velveRia@company.example")
        ' The type is chosen on its own post first: choosing it presets the term, which the save would take.
        Dim page As Answer = b.Post(b.Get("/iAdmin/Licence/Default.aspx"), New Dictionary(Of String, String) From {{"dopLicType", licType}})
        ' A term of -1 days ends the licence a day before it is saved.
        page = b.Post(page, New Dictionary(Of String, String) From {
            {"dopLicType", licType}, {"txtDays", "-1"}, {"radTimety", "days"}, {"btnSave", "Save"}})
        Assert.Contains("Licence Info Saved Successfully", page.Body)
    End Sub

    <Fact>
    Public Sub SignInWithAnExpiredTrialOrContractEndsOnItsPage()
        Try
            SaveExpiredLicence("trial")
            ' Each check uses a new browser, so no ticket from an earlier sign-in carries over.
            Assert.Equal("/About/Trial.aspx", SignIn(New Browser(site.Url), site.AdminID, Site.AdminPassword).LocationPath)
            SaveExpiredLicence("contract")
            Assert.Equal("/About/SubOver.aspx", SignIn(New Browser(site.Url), site.AdminID, Site.AdminPassword).LocationPath)
        Finally
            ' Removes the saved licence row by its ID, so later tests that expect no licence still
            ' find none.
            site.Sql("DELETE FROM velveria.Lic WHERE ID = @p0", 1)
        End Try
    End Sub

    <Fact>
    Public Sub StartPageSendsAVisitorWithTheTicketToHisModule()
        Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
        Dim toDefault As Answer = b.Get("/")
        ' A visitor who already has a ticket is sent past the start page, and then on to the
        ' Administrator module.
        Assert.Equal("/iUserLog/Default.aspx", toDefault.LocationPath)
        Assert.Equal("/myAdministrator/Default.aspx", b.Get(toDefault.LocationPath).LocationPath)
    End Sub

    <Fact>
    Public Sub ChangePasswordFromAModuleMenuCancelsBackToIt()
        Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
        Dim menuPage As Answer = b.Get("/myAdministrator/Default.aspx")
        ' Two links titled Change Password are followed in turn: the menu's link, then the link on
        ' the page it opens.
        Dim changePassword As Answer = b.Follow(b.Follow(menuPage, "Change Password"), "Change Password")
        Assert.Equal("/myAdministrator/Default.aspx", b.Post(changePassword, New Dictionary(Of String, String) From {{"CancelPushButton", "Cancel"}}).LocationPath)
    End Sub

    <Fact>
    Public Sub FirstAdministratorAddsAUserWhoCanSignIn()
        Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
        ' Takes the admin id from its sixth character on, so the new user's name follows the admin
        ' id of this run.
        Dim userID As String = "clerk" & site.AdminID.Substring(5)
        Dim created As Answer = b.Post(b.Get("/myAdministrator/Users/Add.aspx"), New Dictionary(Of String, String) From {
            {"UserName", userID}, {"FullName", "Finance Clerk"}, {"Password", "Clerk#2024"}, {"ConfirmPassword", "Clerk#2024"},
            {"Email", userID & "@school.example"}, {"drpProfile", "Bursary"}, {"Question", "Colour?"}, {"Answer", "Blue"},
            {"btnCreate", "Create"}})
        Assert.Contains("User Account Successfully Created.", created.Body)
        ' The new user reaches the same trial page as the administrator, which shows that the
        ' account can sign in.
        Assert.Equal("/About/Trial.aspx", SignIn(New Browser(site.Url), userID, "Clerk#2024").LocationPath)
    End Sub

    <Fact>
    Public Sub WrongPasswordStaysOnThePasswordPage()
        Dim answer As Answer = SignIn(New Browser(site.Url), site.AdminID, "not the password")
        ' A status of 200 means no redirect took place: the password page is served again with its
        ' error.
        Assert.Equal(200, answer.Status)
        Assert.Contains("Login Attempt not Successful", answer.Body)
    End Sub

    <Fact>
    Public Sub ThePageAVisitorWasSentFromGoesOnToThePasswordPage()
        Dim b As New Browser(site.Url)
        Dim toStart As Answer = b.Get("/myFinance/Default.aspx")
        ' The page first asked for is kept as ReturnUrl, and the start page passes it on to the
        ' password page.
        Assert.Equal("/Default.aspx?ReturnUrl=%2fvelveRia%2fmyFinance%2fDefault.aspx", toStart.LocationPath)
        Dim start As Answer = b.Get(toStart.LocationPath)
        Dim toPassword As Answer = b.Post(start, New Dictionary(Of String, String) From {{"UserName", site.AdminID}, {"btnNext", "Next"}})
        Assert.Equal("/iUserLog/iLogin.aspx?ReturnUrl=%2fvelveRia%2fmyFinance%2fDefault.aspx", toPassword.LocationPath)
    End Sub

    <Fact>
    Public Sub LogOutEndsTheSignInAndReturnsToTheStart()
        Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
        Assert.Equal(200, b.Get("/myUsers/ChPassword.aspx").Status)
        ' After logging out, the same page that answered 200 before now redirects to the start
        ' page.
        Assert.Equal("/Default.aspx", b.Get("/iUserLog/iUsers/logOut.aspx").LocationPath)
        Assert.StartsWith("/Default.aspx?ReturnUrl=", b.Get("/myUsers/ChPassword.aspx").LocationPath)
    End Sub
End Class
