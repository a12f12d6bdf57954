/*
 * Checks the stored authentication token whenever the startup page appears, then routes the user.
 * A valid token leads to the home page, registering the device first if needed. A plain invalid
 * result swaps in the logged-out shell, while a thrown exception leaves the user here with an
 * error view and alert.
 */
using System;

using Xamarin.Essentials;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

using VelveRia.Services;

namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class StartupPage : ContentPage
    {
        public StartupPage()
        {
            InitializeComponent();
        }

        protected override void OnAppearing()
        {
            base.OnAppearing();

            // The call isn't awaited, so OnAppearing returns before validation finishes.
            ValidateToken();
        }

        public async void ValidateToken()
        {
            var result = false;
            // Separates a thrown exception from a plain false result, so connection failures don't
            // log the user out.
            var isConnectionError = false;

            try
            {
                result = await IdentityService.ValidateAuthenticationToken();
            }
            catch (Exception)
            {
                result = false;
                isConnectionError = true;

                Application.Current.Dispatcher.BeginInvokeOnMainThread(async () =>
                {
                    vwError.IsVisible = true;

                    await DisplayAlert("Internet Connection", "Please check your network settings and try again.", "Ok");
                });
            }
            
            if (result)
            {
                Statics.IsCommsPreferencesPrompted = false;
                // A missing key reads as false, so a device with no stored flag gets registered.
                var isRegisteredToken = Preferences.Get("IsDeviceRegistered", false);

                if (!isRegisteredToken)
                {
                    await IdentityService.RegisterDevice(null);
                }

                await Shell.Current.GoToAsync("//HomePage");
            }
            else
            {
                if (!isConnectionError)
                {
                    Device.BeginInvokeOnMainThread(() =>
                    {
                        // Replacing MainPage swaps out the whole current shell rather than
                        // navigating within it.
                        Application.Current.MainPage = new LoggedOutShell();
                    });
                }
            }
        }
    }
}
