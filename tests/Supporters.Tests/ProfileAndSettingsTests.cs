/*
 * Tests for profile editing, e-mail and consent settings, password change, logout, partner search,
 * the FAQ page and account deletion. Each test signs in a new supporter and drives the settings or
 * profile pages. It then confirms the effect on the server through api.Get or api.Login, or on the
 * local session through Preferences. Server checks that depend on asynchronous saves poll api.Get
 * inside WaitFor.
 */
using System.Linq;
using System.Threading.Tasks;
using VelveRia;
using VelveRia.Views;
using Xamarin.Essentials;
using Xamarin.Forms;
using Xunit;
using static Xamarin.Forms.Platform.Headless.HeadlessPlatform;

namespace Supporters.Tests
{
    public class ProfileAndSettingsTests : AppTest
    {
        public ProfileAndSettingsTests(SupportersApi api) : base(api)
        {
        }

        [Fact]
        public async Task UpdateTheProfile()
        {
            var s = await api.NewSupporter("Ann");
            var home = await SignedIn(s);
            // The first toolbar item on the home page opens the profile.
            Tap(home.ToolbarItems[0]);
            var profile = WaitForPage<ProfilePage>();
            WaitFor(() => Find<Entry>(profile, "txtFirstName").Text == "Ann", "the profile");
            Assert.Equal(s.Email, Find<Entry>(profile, "txtEmailAddress").Text);

            Find<Entry>(profile, "txtSurname").Text = "Smith";
            Find<Entry>(profile, "txtCellphoneNumber").Text = "0821234567";
            // The cellphone entry regroups ten digits as 3-3-4: 0821234567 becomes 082 123 4567.
            Assert.Equal("082 123 4567", Find<Entry>(profile, "txtCellphoneNumber").Text);
            Assert.False(Find<Button>(profile, "btnSubmit").IsEnabled);
            Find<Entry>(profile, "txtIdNumber").Text = "9001015009087";
            // Submit becomes enabled only after the ID number is filled in.
            Assert.True(Find<Button>(profile, "btnSubmit").IsEnabled);

            Tap(Find<Button>(profile, "btnSubmit"));
            // The button text changing to "Update" marks the end of the save.
            WaitFor(() => Find<Button>(profile, "btnSubmit").Text == "Update", "the update");
            var held = (await api.Get(s, "supporters/supporter")).GetProperty("properties");
            Assert.Equal("Smith", held.GetProperty("surname").GetString());
            Assert.Equal("082 123 4567", held.GetProperty("cellno").GetString());
            // The server stores the formatted cellphone number, not the digits as typed.
            Assert.Equal("9001015009087", held.GetProperty("id_number").GetString());
        }

        [Fact]
        public async Task AProfileWithoutABirthdayStillShows()
        {
            var s = await api.NewSupporter("Ann");
            // Saving the profile without a birthday field, before sign-in, creates the case this
            // test needs.
            await api.Post(s, "supporters/supporter/save", new { firstname = "Ann", surname = "Lee", email_address = s.Email });
            var home = await SignedIn(s);
            Tap(home.ToolbarItems[0]);
            var profile = WaitForPage<ProfilePage>();
            WaitFor(() => Find<Entry>(profile, "txtEmailAddress").Text == s.Email, "the profile after the birthday");
        }

        [Fact]
        public async Task EmailSettingsAndConsents()
        {
            var s = await api.NewSupporter();
            await SignedIn(s);
            await GoTo("SettingsPage");
            Tap(Find<Label>(WaitForPage<SettingsPage>(), "Email Settings"));
            var email = WaitForPage<EmailSettingsPage>();
            var toggle = Find<Switch>(email, "swEmail");
            WaitFor(() => toggle.IsToggled, "the e-mail channel, marketing on");

            Tap(toggle);
            // Result blocks inside the WaitFor condition because the condition is synchronous. It
            // checks the first channel until its marketing flag turns "0".
            WaitFor(() => (api.Get(s, "supporters/channel").Result).GetProperty("channels")[0].GetProperty("marketing").GetString() == "0", "marketing off");

            await GoTo("../ConsentsPage");
            var consents = WaitForPage<ConsentsPage>();
            WaitFor(() => Describe(consents).Contains(s.Email), "the channels");
            // The consents page has exactly one switch here. Tapping it withdraws consent on the
            // first channel.
            Tap(Elements(consents).OfType<Switch>().Single());
            WaitFor(() => (api.Get(s, "supporters/channel").Result).GetProperty("channels")[0].GetProperty("consent").GetString() == "0", "consent withdrawn");
        }

        [Fact]
        public async Task TheWelcomePromptSetsMarketingOnEveryChannel()
        {
            var s = await api.NewSupporter();
            var home = await SignedIn(s);
            // Reads the marketing flag of every channel, so the checks below cover all of them.
            string[] Marketing() => (api.Get(s, "supporters/channel").Result).GetProperty("channels").EnumerateArray().Select(c => c.GetProperty("marketing").GetString()).ToArray();

            Tap(Find<Button>(home, "NO"));
            WaitFor(() => Marketing().All(m => m == "0"), "marketing off after NO");
            Tap(Find<Button>(home, "YES"));
            // NO must set every channel to "0", and YES must then set every channel to "1".
            WaitFor(() => Marketing().All(m => m == "1"), "marketing on after YES");
        }

        [Fact]
        public async Task ChangeThePasswordAndLogOut()
        {
            var s = await api.NewSupporter();
            await SignedIn(s);
            await GoTo("SettingsPage");
            Tap(Find<Label>(WaitForPage<SettingsPage>(), "Change your password"));
            var change = WaitForPage<ChangePasswordPage>();
            Find<Entry>(change, "txtNewPassword").Text = "new secret 1";
            Find<Entry>(change, "txtConfirmNewPassword").Text = "new secret 2";
            // A confirmation that does not match keeps submit disabled.
            Assert.False(Find<Button>(change, "btnSubmit").IsEnabled);
            Find<Entry>(change, "txtConfirmNewPassword").Text = "new secret 1";
            Tap(Find<Button>(change, "btnSubmit"));

            var settings = WaitForPage<SettingsPage>();
            Assert.Equal(System.Net.HttpStatusCode.OK, await api.Login(s.CardNumber, "new secret 1"));
            // The new password must work on the server, and the old one must be refused.
            Assert.Equal(System.Net.HttpStatusCode.Unauthorized, await api.Login(s.CardNumber, s.Password));

            Tap(Find<Label>(settings, "Logout"));
            WaitForPage<WalkthroughPage>();
            Assert.IsType<LoggedOutShell>(Application.Current.MainPage);
            // Logging out replaces MainPage with LoggedOutShell and clears the stored token.
            Assert.Equal(string.Empty, Preferences.Get("AuthenticationToken", string.Empty));
        }

        [Fact]
        public async Task PartnerStoresAndTheFrequentlyAskedQuestions()
        {
            await SignedIn(await api.NewSupporter());
            await GoTo("//MorePage");
            Tap(Find<Label>(WaitForPage<MorePage>(), "Find partner stores near you"));
            var partners = WaitForPage<PartnersPage>();
            WaitFor(() => Describe(partners).Contains("Woolworths Rosebank"), "the partner stores");

            var search = Find<SearchBar>(partners, "sbPartner");
            search.Text = "no such store";
            ((ISearchBarController)search).OnSearchButtonPressed();
            WaitFor(() => !Describe(partners).Contains("Woolworths Rosebank"), "the search");

            // An absolute route back to settings under the home page.
            await GoTo("//HomePage/SettingsPage");
            Tap(Find<Label>(WaitForPage<SettingsPage>(), "Frequently Asked Questions"));
            var faq = WaitForPage<GenericWebPage>();
            Assert.Equal("Frequently Asked Questions", faq.Title);
            // The FAQ page shows HTML that mentions Quick Scan.
            Assert.Contains("Quick Scan", ((HtmlWebViewSource)Find<WebView>(faq, "wvContent").Source).Html);
        }

        [Fact]
        public async Task DeleteTheAccount()
        {
            var s = await api.NewSupporter();
            await SignedIn(s);
            await GoTo("SettingsPage");
            Tap(Find<Label>(WaitForPage<SettingsPage>(), "Delete your account"));
            Tap(Find<Button>(WaitForPage<DeleteAccountPage>(), "btnDelete"));

            WaitForPage<WalkthroughPage>();
            // After deletion the app returns to the walkthrough, and the old credentials no longer
            // log in.
            Assert.Equal(System.Net.HttpStatusCode.Unauthorized, await api.Login(s.CardNumber, s.Password));
        }
    }
}
