/*
 * Asks for confirmation, then deletes the profile and logs out. On success the whole app switches
 * to LoggedOutShell.
 */
using VelveRia.Data;
using VelveRia.Services;
using Xamarin.Forms;

namespace VelveRia.Views
{
    /// <summary>
    /// Deletes the supporter's profile once confirmed, then logs out as SettingsPage does.
    /// </summary>
    public partial class DeleteAccountPage : ContentPage
    {
        public DeleteAccountPage()
        {
            InitializeComponent();
        }

        async void btnDelete_Clicked(object sender, System.EventArgs e)
        {
            if (!await DisplayAlert("", "Are you sure you want to delete your account?", "Delete", "Cancel"))
                return;

            // Disabled during the request to stop a second delete, and re-enabled only on failure.
            btnDelete.IsEnabled = false;
            // Logout runs only if the deletion succeeded, since && short-circuits, and a failure
            // of either shows the same apology.
            if (await new SupporterDataSource().DeleteProfileAsync() && IdentityService.Logout())
            {
                Application.Current.MainPage = new LoggedOutShell();
            }
            else
            {
                await DisplayAlert("", "Sorry, something has gone wrong and we couldnt delete your account right now.", "OK");
                btnDelete.IsEnabled = true;
            }
        }
    }
}
