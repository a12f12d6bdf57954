/*
 * Handles the login screen: it prefills the card number from the last successful login, toggles
 * password masking, and submits credentials through IdentityService.Login. On success it stores
 * the card number and navigates to the card peek page or a new shell's home page, depending on a
 * saved preference. On failure it shows an alert and restores the submit button.
 */
using VelveRia.Services;
using VelveRia.ViewModels;
using System;
using Xamarin.Essentials;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class LoginPage : ContentPage
    {
        public LoginPage()
        {
            InitializeComponent();
            BindingContext = new LoginViewModel();
            txtUsername.Text = Preferences.Get("LastLoggedInCardNumber", string.Empty);
        }

        void wtForgotPassword_Tapped(object sender, EventArgs e)
        {
            var page = new ForgotPasswordPage();
            Application.Current.MainPage.Navigation.PushAsync(page);
        }

        void chkShowPassword_CheckedChanged(object sender, CheckedChangedEventArgs e)
        {
            txtPassword.IsPassword = !chkShowPassword.IsChecked;
        }

        private void wtShowPassword_Tapped(object sender, EventArgs e)
        {
            // Flipping the checkbox raises CheckedChanged, so the masking update happens in
            // chkShowPassword_CheckedChanged rather than here.
            chkShowPassword.IsChecked = !chkShowPassword.IsChecked;
        }

        private void lblTsAndCs_Tapped(object sender, EventArgs e)
        {
        }

        private async void btnSubmit_Clicked(object sender, EventArgs e)
        {
            // The caption is kept so the failure path can restore it.
            var t = btnSubmit.Text;
            btnSubmit.Text = "Submitting...";
            btnSubmit.IsEnabled = false;

            // The button stays disabled while awaiting, so repeated taps cannot start a second
            // login.
            if (await IdentityService.Login(txtUsername.Text, txtPassword.Text))
            {
                Preferences.Set("LastLoggedInCardNumber", txtUsername.Text);
                Device.BeginInvokeOnMainThread(() =>
                {
                    if (Preferences.Get("IsCardPeekEnabled", false))
                        Shell.Current.GoToAsync("//CardPeekPage");
                    else
                    {
                        // A new AppShell replaces the main page before navigating, so
                        // Shell.Current resolves to that shell for the HomePage route.
                        Application.Current.MainPage = new AppShell();
                        Shell.Current.GoToAsync("//HomePage");
                    }
                });
            }
            else
            {
                // Only this path re-enables the button; after a successful login it stays disabled
                // while navigation moves off this page.
                await DisplayAlert("Authentication", "We could not find an account using those credentials. Please check your details and try again.", "Ok");
                btnSubmit.Text = t;
                btnSubmit.IsEnabled = true;
            }
        }
    }
}
