/*
 * Code-behind for a profile form whose single view model, held in _viewModel, serves as both the
 * binding context and the source of validation state. Construction starts a profile refresh on a
 * background task and subscribes to the view model's property changes. Each HasErrors notification
 * restyles all seven fields and enables or disables the submit button. Tapping a field's label
 * shows that field's error messages in an alert. Submitting hands off to the view model while the
 * button is locked.
 */
using System.ComponentModel;
using System.Threading.Tasks;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class ProfilePage : ContentPage
    {
        ProfilePageViewModel _viewModel;

        public ProfilePage()
        {
            InitializeComponent();
            // The handler is attached right after the binding context is set, so HasErrors changes
            // raised by the refresh below already reach it.
            BindingContext = _viewModel = new ProfilePageViewModel();
            _viewModel.PropertyChanged += _viewModel_PropertyChanged;
            // Task.Run runs the refresh on the thread pool and is not awaited, so the constructor
            // returns and the page can show before the profile data arrives.
            Task.Run(async () => {
                await _viewModel.ExecuteRefreshProfileCommand();
            });
        }

        void _viewModel_PropertyChanged(object sender, PropertyChangedEventArgs e)
        {
            // Only HasErrors triggers restyling; notifications for other properties are ignored.
            if (e.PropertyName == "HasErrors")
            {
                // Each field follows one pattern: an error puts the marker string in its indicator
                // and colours both label and entry with CopyDanger, otherwise the indicator is
                // cleared and CopyNormal is used.
                imgFirstNameError.Text = _viewModel.HasValidationError("FirstName") ? "\uF06A " : "";
                lblFirstName.TextColor = txtFirstName.TextColor = _viewModel.HasValidationError("FirstName") ? ColourResources.CopyDanger : ColourResources.CopyNormal;
                imgSurnameError.Text = _viewModel.HasValidationError("Surname") ? "\uF06A " : "";
                lblSurname.TextColor = txtSurname.TextColor = _viewModel.HasValidationError("Surname") ? ColourResources.CopyDanger : ColourResources.CopyNormal;
                imgIdNumber.Text = _viewModel.HasValidationError("IdNumber") ? "\uF06A " : "";
                lblIdNumber.TextColor = txtIdNumber.TextColor = _viewModel.HasValidationError("IdNumber") ? ColourResources.CopyDanger : ColourResources.CopyNormal;
                imgPassportNumber.Text = _viewModel.HasValidationError("PassportNumber") ? "\uF06A " : "";
                lblPassportNumber.TextColor = txtPassportNumber.TextColor = _viewModel.HasValidationError("PassportNumber") ? ColourResources.CopyDanger : ColourResources.CopyNormal;
                imgBirthday.Text = _viewModel.HasValidationError("Birthday") ? "\uF06A " : "";
                lblBirthday.TextColor = txtBirthday.TextColor = _viewModel.HasValidationError("Birthday") ? ColourResources.CopyDanger : ColourResources.CopyNormal;
                imgEmailAddress.Text = _viewModel.HasValidationError("EmailAddress") ? "\uF06A " : "";
                lblEmailAddress.TextColor = txtEmailAddress.TextColor = _viewModel.HasValidationError("EmailAddress") ? ColourResources.CopyDanger : ColourResources.CopyNormal;
                imgCellphoneNumber.Text = _viewModel.HasValidationError("CellphoneNumber") ? "\uF06A " : "";
                lblCellphoneNumber.TextColor = txtCellphoneNumber.TextColor = _viewModel.HasValidationError("CellphoneNumber") ? ColourResources.CopyDanger : ColourResources.CopyNormal;
                // Submit is enabled only when the view model reports no errors on any property.
                btnSubmit.IsEnabled = !_viewModel.HasErrors;
            }
        }

        void SettingsToolbarItem_Clicked(object sender, System.EventArgs e)
        {
            Shell.Current.GoToAsync($"SettingsPage");
        }

        private void lblFirstName_Tapped(object sender, System.EventArgs e)
        {
            // Each label tap handler only passes its field's property name, which must match the
            // names used in the HasErrors handler above.
            DisplayErrors("FirstName");
        }

        private void lblSurname_Tapped(object sender, System.EventArgs e)
        {
            DisplayErrors("Surname");
        }

        private void lblIdNumber_Tapped(object sender, System.EventArgs e)
        {
            DisplayErrors("IdNumber");
        }

        private void lblPassportNumber_Tapped(object sender, System.EventArgs e)
        {
            DisplayErrors("PassportNumber");
        }

        private void lblBirthday_Tapped(object sender, System.EventArgs e)
        {
            DisplayErrors("Birthday");
        }

        private void lblEmailAddress_Tapped(object sender, System.EventArgs e)
        {
            DisplayErrors("EmailAddress");
        }

        private void lblCellphoneNumber_Tapped(object sender, System.EventArgs e)
        {
            DisplayErrors("CellphoneNumber");
        }

        async void btnSubmit_Clicked(object sender, System.EventArgs e)
        {
            // The caption is saved so it can be put back once the "Updating..." text is no longer
            // needed.
            var ctaText = btnSubmit.Text;

            btnSubmit.IsEnabled = false; //prevent double clicking!
            btnSubmit.Text = "Updating...";
            await _viewModel.Submit();
            // The button is re-enabled only after Submit completes.
            btnSubmit.IsEnabled = true;
            btnSubmit.Text = ctaText;
        }

        private async Task DisplayErrors(string propertyName)
        {
            // A field without errors shows no alert.
            if (_viewModel.HasValidationError(propertyName))
            {
                var errors = _viewModel.GetErrors(propertyName);
                string errText = "";
                foreach (var error in errors)
                {
                    // Messages are joined one per line, so errors "A" and "B" give "A\r\nB\r\n".
                    errText += error + "\r\n";
                }

                // The alert has an empty title, shows only the joined messages, and is raised on
                // the application's main page.
                await Application.Current.MainPage.DisplayAlert(string.Empty, errText, "OK");
            }
        }
    }
}
