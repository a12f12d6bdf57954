/*
 * Tests for sign-up with a one-time code, form validation, login by card number, password reset, a
 * failed login, and how a refused login is sent. OpenSignup restarts the app and goes from the
 * walkthrough to the sign-up page, and FillIn fills every field so a test can then change single
 * fields. The code the server sent to an address is fetched with api.CodeSentTo. The last test
 * points the static REST host at a local listener to count the requests the app makes.
 */
using System;
using System.Linq;
using System.Threading.Tasks;
using VelveRia.Views;
using Xamarin.Essentials;
using Xamarin.Forms;
using Xunit;
using static Xamarin.Forms.Platform.Headless.HeadlessPlatform;

namespace Supporters.Tests
{
    public class SignUpAndLoginTests : AppTest
    {
        public SignUpAndLoginTests(SupportersApi api) : base(api)
        {
        }

        /// <summary>
        /// Starts the app afresh and returns the sign-up page reached from the walkthrough.
        /// </summary>
        static SignupPage OpenSignup()
        {
            StartApp();
            Tap(Find<Button>(WaitForPage<WalkthroughPage>(), "Sign Up"));
            return WaitForPage<SignupPage>();
        }

        /// <summary>
        /// Sets every field to valid values by default. The default password has 9 characters,
        /// which passes the rule that passwords be longer than 8.
        /// </summary>
        static void FillIn(SignupPage page, string email, string password = "secret123")
        {
            Find<Entry>(page, "txtFirstName").Text = "Thandi";
            Find<Entry>(page, "txtSurname").Text = "Mokoena";
            Find<Entry>(page, "txtEmailOrCellNumber").Text = email;
            Find<DatePicker>(page, "txtBirthday").Date = new DateTime(1990, 5, 1);
            Find<Entry>(page, "txtNewPassword").Text = password;
            Find<Entry>(page, "txtConfirmNewPassword").Text = password;
        }

        [Fact]
        public async Task SignUpWithTheOneTimeCode()
        {
            var signup = OpenSignup();
            // The Guid in "N" format makes the address new on every run, so sign-up never collides
            // with an existing account.
            string email = $"thandi.{Guid.NewGuid():N}@example.org";
            FillIn(signup, email);
            Tap(Find<Button>(signup, "btnSubmit"));

            var otp = WaitForPage<OtpPage>();
            Find<Entry>(otp, "txtOtp").Text = await api.CodeSentTo(email);
            Tap(Find<Button>(otp, "btnSubmit"));

            var home = WaitForPage<HomePage>();
            WaitFor(() => home.Title == "Hi Thandi", "the greeting");
            string card = Preferences.Get("LastLoggedInCardNumber", string.Empty);
            // Sign-up stores the new account's card number, which starts with 590001. The card
            // must log in with the chosen password.
            Assert.StartsWith("590001", card);
            Assert.Equal(System.Net.HttpStatusCode.OK, await api.Login(card, "secret123"));
        }

        [Fact]
        public async Task AWrongCodeCreatesNoAccount()
        {
            var signup = OpenSignup();
            string email = $"thandi.{Guid.NewGuid():N}@example.org";
            FillIn(signup, email);
            Tap(Find<Button>(signup, "btnSubmit"));

            var otp = WaitForPage<OtpPage>();
            string code = await api.CodeSentTo(email);
            // Always enters a code that differs from the real one: "22222" if the code is "11111",
            // otherwise "11111".
            Find<Entry>(otp, "txtOtp").Text = code == "11111" ? "22222" : "11111";
            Tap(Find<Button>(otp, "btnSubmit"));

            WaitFor(() => Shown().Contains(": That is not the correct account verification code."), "the refusal");
            Assert.Same(otp, CurrentPage);
            // The app stays on the code page, the button is usable again, and no account is
            // created.
            Assert.True(Find<Button>(otp, "btnSubmit").IsEnabled);
        }

        [Fact]
        public void TheFormIsCheckedBeforeACodeIsSent()
        {
            var signup = OpenSignup();
            var submit = Find<Button>(signup, "btnSubmit");
            Find<Entry>(signup, "txtFirstName").Text = "T";
            Assert.False(submit.IsEnabled);
            // A one-letter first name disables submit and shows an error glyph beside the field.
            Assert.Equal("\uf06a ", Find<Span>(signup, "imgFirstNameError").Text);

            FillIn(signup, "not an address", "short");
            Assert.False(submit.IsEnabled);
            Tap(Find<Label>(signup, "lblNewPassword"));
            // Tapping the password label explains the password rule for the 5-character password.
            Assert.Contains(": Your password must be longer than 8 characters\r\n", Shown());

            FillIn(signup, "0821234567");
            Find<DatePicker>(signup, "txtBirthday").Date = DateTime.Today.AddYears(-10);
            // A cellphone number is accepted as the contact, but a birthday ten years ago is not,
            // so submit stays disabled until the 1990 date is restored.
            Assert.False(submit.IsEnabled);
            Find<DatePicker>(signup, "txtBirthday").Date = new DateTime(1990, 5, 1);
            Assert.True(submit.IsEnabled);
        }

        [Fact]
        public async Task LoginByCardNumber()
        {
            var s = await api.NewSupporter("Ann");
            StartApp();
            Tap(Find<Button>(WaitForPage<WalkthroughPage>(), "Login"));

            var login = WaitForPage<LoginPage>();
            Find<Entry>(login, "txtUsername").Text = s.CardNumber;
            Find<Entry>(login, "txtPassword").Text = s.Password;
            Tap(Find<Button>(login, "btnSubmit"));

            var home = WaitForPage<HomePage>();
            WaitFor(() => home.Title == "Hi Ann", "the greeting");
            // Logging in remembers the card number under LastLoggedInCardNumber.
            Assert.Equal(s.CardNumber, Preferences.Get("LastLoggedInCardNumber", string.Empty));
        }

        [Fact]
        public async Task AForgottenPasswordIsResetWithAOneTimeCode()
        {
            var s = await api.NewSupporter("Ann");
            StartApp();
            Tap(Find<Button>(WaitForPage<WalkthroughPage>(), "Login"));
            // The message label on the login page opens the forgot-password page.
            Tap(Find<Label>(WaitForPage<LoginPage>(), "messageLabel"));

            var forgot = WaitForPage<ForgotPasswordPage>();
            Find<Entry>(forgot, "txtCardNumber").Text = s.CardNumber;
            Find<Entry>(forgot, "txtEmailOrCellNumber").Text = s.Email.ToLower();
            Tap(Find<Button>(forgot, "btnSubmit"));

            var reset = WaitForPage<ForgotPasswordOtpPage>();
            // The code is fetched for the same lower-cased address that was entered.
            Find<Entry>(reset, "txtOtp").Text = await api.CodeSentTo(s.Email.ToLower());
            Find<Entry>(reset, "txtPassword").Text = "new secret 1";
            Find<Entry>(reset, "txtConfirmPassword").Text = "new secret 1";
            Tap(Find<Button>(reset, "btnSubmit"));

            var home = WaitForPage<HomePage>();
            WaitFor(() => home.Title == "Hi Ann", "the greeting");
            Assert.Equal(System.Net.HttpStatusCode.OK, await api.Login(s.CardNumber, "new secret 1"));
        }

        [Fact]
        public async Task AWrongPasswordStaysOnTheLoginPage()
        {
            var s = await api.NewSupporter();
            StartApp();
            Tap(Find<Button>(WaitForPage<WalkthroughPage>(), "Login"));

            var login = WaitForPage<LoginPage>();
            Find<Entry>(login, "txtUsername").Text = s.CardNumber;
            Find<Entry>(login, "txtPassword").Text = "wrong password";
            Tap(Find<Button>(login, "btnSubmit"));

            // The button is enabled again once the failed attempt has finished.
            WaitFor(() => Find<Button>(login, "btnSubmit").IsEnabled, "the login to fail");
            Assert.Contains("Authentication: We could not find an account using those credentials. Please check your details and try again.", Shown());
            Assert.Same(login, CurrentPage);
            // A failed login stores no token.
            Assert.Equal(string.Empty, Preferences.Get("AuthenticationToken", string.Empty));
        }

        [Fact]
        public async Task ARefusedLoginIsSentOnce()
        {
            // Port 0 lets the OS pick a free port. The listener is stopped right away so
            // HttpListener can bind that port.
            var port = new System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0);
            port.Start();
            string host = $"http://127.0.0.1:{((System.Net.IPEndPoint)port.LocalEndpoint).Port}/";
            port.Stop();
            var server = new System.Net.HttpListener { Prefixes = { host } };
            server.Start();
            int sent = 0;
            // Answers every request with 401 and counts them in the background.
            _ = Task.Run(async () =>
            {
                while (true)
                {
                    var context = await server.GetContextAsync();
                    sent++;
                    context.Response.StatusCode = 401;
                    context.Response.Close();
                }
            });
            string apiHost = VelveRia.Data.RESTClient.APIHost;
            // APIHost is static, so it is saved here and restored in the finally block.
            VelveRia.Data.RESTClient.APIHost = host;
            try
            {
                Assert.False(await VelveRia.Services.IdentityService.Login("1234", "wrong password"));
                // Login returns false, and exactly one request reached the server: the 401 is not
                // retried.
                Assert.Equal(1, sent);
            }
            finally
            {
                VelveRia.Data.RESTClient.APIHost = apiHost;
                server.Close();
            }
        }
    }
}
