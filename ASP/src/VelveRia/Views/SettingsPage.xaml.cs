/*
 * Code-behind for the settings screen, whose tap handlers mostly navigate to other pages through
 * Shell routes. Logout is the exception: it asks for confirmation and then swaps the whole
 * application root to a logged-out shell, but only when the identity service reports success.
 */
using System;
using Xamarin.Forms;
using Xamarin.Essentials;
using VelveRia.Services;
using Xamarin.Forms.Xaml;

namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class SettingsPage : ContentPage
    {
        public SettingsPage()
        {
            InitializeComponent();
        }

        public async void btnLogout_Tapped(object sender, EventArgs e)
        {
            bool confirmLogOut = await DisplayAlert("", "Are you sure you want to log out?", "Log out", "Cancel");

            if (confirmLogOut)
            {
                // Cancelling the prompt does nothing, and a false result from Logout leaves the
                // user on this page with only an apology alert.
                if (IdentityService.Logout())
                {
                    // Replacing MainPage discards the current Shell and its navigation stack, so
                    // back navigation cannot return to this page.
                    Application.Current.MainPage = new LoggedOutShell();
                }
                else
                {
                    await DisplayAlert(
                        "",
                        "Sorry, something has gone wrong and we couldnt log you out right now.",
                        "OK"
                    );
                }
            }
        }

        void btnConsents_Tapped(object sender, EventArgs e)
        {
            Shell.Current.GoToAsync("ConsentsPage");
        }

        public void btnCards_Tapped(object sender, EventArgs e)
        {
            // The "///" prefix makes this an absolute route, which resets the navigation stack
            // instead of pushing onto it like the other routes.
            Shell.Current.GoToAsync("///ManageCardsPage");
        }

        void btnEmailNotifications_Tapped(object sender, EventArgs e)
        {
            Shell.Current.GoToAsync("EmailSettingsPage");
        }

        void btnSmsNotifications_Tapped(object sender, EventArgs e)
        {
            Shell.Current.GoToAsync("SMSSettingsPage");
        }

        void btnPushNotifications_Tapped(object sender, EventArgs e)
        {
        }

        void btnFaq_Tapped(object sender, EventArgs e)
        {
            // Title and Source reach the GenericWebPage route as query-string values.
            Shell.Current.GoToAsync("GenericWebPage?Title=Frequently Asked Questions&Source=VelveRia.Resources.ms_faq.html");
        }

        void btnAbout_Tapped(object sender, EventArgs e)
        {
            Shell.Current.GoToAsync("GenericWebPage?Title=About&Source=VelveRia.Resources.ms_about.html");
        }

        void btnCardPeek_Tapped(object sender, EventArgs e)
        {
            Shell.Current.GoToAsync("CardPeekSettingsPage");
        }

        void btnChangePassword_Tapped(object sender, EventArgs e)
        {
            Shell.Current.GoToAsync("ChangePasswordPage");
        }

        void btnDeleteAccount_Tapped(object sender, EventArgs e)
        {
            Shell.Current.GoToAsync("DeleteAccountPage");
        }
    }
}
