using VelveRia.Views;
using Xamarin.Essentials;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

[assembly: XamlCompilation(XamlCompilationOptions.Compile)]

namespace VelveRia
{
    /// <summary>
    /// The app: AppShell starts at StartupPage, which checks the stored token and goes on to the
    /// timeline or to the logged-out shell. With Quick Scan on, the app opens at the default card
    /// instead.
    /// </summary>
    public partial class App : Application
    {
        // XamlC looks up XAML namespaces only in the assemblies that the app's code names; naming the
        // toolkit's effect here lets it find the toolkit's namespace (xct:) of BeneficiaryPostCommentPage.
        static readonly System.Type ToolkitTouchEffect = typeof(Xamarin.CommunityToolkit.Effects.TouchEffect);

        public App()
        {
            InitializeComponent();

            // The pages pushed by route; the tabs and start pages are the shells' own items. The Cards tab
            // is also pushed by route (from ScanCardPage).
            Routing.RegisterRoute(nameof(LoginPage), typeof(LoginPage));
            Routing.RegisterRoute(nameof(SignupPage), typeof(SignupPage));
            Routing.RegisterRoute(nameof(OtpPage), typeof(OtpPage));
            Routing.RegisterRoute(nameof(ForgotPasswordOtpPage), typeof(ForgotPasswordOtpPage));
            Routing.RegisterRoute(nameof(NewsItemPage), typeof(NewsItemPage));
            Routing.RegisterRoute(nameof(BeneficiaryPostPage), typeof(BeneficiaryPostPage));
            Routing.RegisterRoute(nameof(BeneficiaryPostCommentPage), typeof(BeneficiaryPostCommentPage));
            Routing.RegisterRoute(nameof(BeneficiaryProfilePage), typeof(BeneficiaryProfilePage));
            Routing.RegisterRoute(nameof(BeneficiarySearchPage), typeof(BeneficiarySearchPage));
            Routing.RegisterRoute(nameof(iOSBeneficiarySearchPage), typeof(iOSBeneficiarySearchPage));
            Routing.RegisterRoute(nameof(ProfilePage), typeof(ProfilePage));
            Routing.RegisterRoute(nameof(NotificationsPage), typeof(NotificationsPage));
            Routing.RegisterRoute(nameof(SettingsPage), typeof(SettingsPage));
            Routing.RegisterRoute(nameof(ChangePasswordPage), typeof(ChangePasswordPage));
            Routing.RegisterRoute(nameof(CardPeekSettingsPage), typeof(CardPeekSettingsPage));
            Routing.RegisterRoute(nameof(EmailSettingsPage), typeof(EmailSettingsPage));
            Routing.RegisterRoute(nameof(SMSSettingsPage), typeof(SMSSettingsPage));
            Routing.RegisterRoute(nameof(ConsentsPage), typeof(ConsentsPage));
            Routing.RegisterRoute(nameof(DeleteAccountPage), typeof(DeleteAccountPage));
            Routing.RegisterRoute(nameof(GenericWebPage), typeof(GenericWebPage));
            Routing.RegisterRoute(nameof(PartnersPage), typeof(PartnersPage));
            Routing.RegisterRoute(nameof(CardPage), typeof(CardPage));
            Routing.RegisterRoute(nameof(ManageCardsPage), typeof(ManageCardsPage));
            Routing.RegisterRoute(nameof(AboutPage), typeof(AboutPage));

            if (Preferences.Get("IsCardPeekEnabled", false))
            {
                MainPage = new LoggedOutShell();
                Shell.Current.GoToAsync("//CardPeekPage");
            }
            else
            {
                MainPage = new AppShell();
            }
        }
    }
}
