/*
 * Code-behind for a page where the user enters and confirms a password and submits it. The view
 * model is the binding context and supplies the validation state. Its HasErrors notifications
 * drive the field colours, the error glyphs and whether the submit button is enabled. Tapping a
 * field label lists that field's errors in an alert, and a checkbox switches masking on both
 * entries.
 */
using System;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class ForgotPasswordOtpPage : ContentPage
    {
        ForgotPasswordOtpPageViewModel _viewModel;

        public ForgotPasswordOtpPage()
        {
            InitializeComponent();

            BindingContext = _viewModel = new ForgotPasswordOtpPageViewModel();
            _viewModel.PropertyChanged += _viewModel_PropertyChanged;
        }

        /// <summary>
        /// Only the HasErrors notification is handled. Both fields are redrawn every time, so a
        /// change in one field's validation also refreshes the other field.
        /// </summary>
        void _viewModel_PropertyChanged(object sender, System.ComponentModel.PropertyChangedEventArgs e)
        {
            if (e.PropertyName == "HasErrors")
            {
                // The glyph string appears when the field has an error and is empty otherwise.
                imgPasswordError.Text = _viewModel.HasValidationError(nameof(_viewModel.Password)) ? "\uf06a " : "";
                lblPassword.TextColor = txtPassword.TextColor = _viewModel.HasValidationError(nameof(_viewModel.Password)) ? ColourResources.CopyDanger : ColourResources.CopyNormal;

                imgConfirmPasswordError.Text = _viewModel.HasValidationError(nameof(_viewModel.ConfirmPassword)) ? "\uf06a " : "";
                lblConfirmPassword.TextColor = txtConfirmPassword.TextColor = _viewModel.HasValidationError(nameof(_viewModel.ConfirmPassword)) ? ColourResources.CopyDanger : ColourResources.CopyNormal;

                btnSubmit.IsEnabled = !_viewModel.HasErrors;
            }
        }

        /// <summary>
        /// The button is disabled and relabelled while Submit runs so it cannot be pressed again.
        /// After the await finishes, the saved label is restored and the button is re-enabled.
        /// </summary>
        async void btnSubmit_Clicked(object sender, EventArgs e)
        {
            string tempText = btnSubmit.Text;
            btnSubmit.IsEnabled = false;
            btnSubmit.Text = "Submitting...";

            await _viewModel.Submit();

            btnSubmit.IsEnabled = true;
            btnSubmit.Text = tempText;
        }

        void lblPassword_Tapped(object sender, EventArgs e)
        {
            DisplayErrors(nameof(_viewModel.Password));
        }

        void lblConfirmPassword_Tapped(object sender, EventArgs e)
        {
            DisplayErrors(nameof(_viewModel.ConfirmPassword));
        }

        void chkShowPassword_CheckedChanged(object sender, CheckedChangedEventArgs e)
        {
            // When the box is checked, both entries show their text unmasked.
            txtPassword.IsPassword = txtConfirmPassword.IsPassword = !chkShowPassword.IsChecked;
        }

        void wtShowPassword_Tapped(object sender, EventArgs e)
        {
            // Flipping the checkbox raises CheckedChanged, which then updates the masking.
            chkShowPassword.IsChecked = !chkShowPassword.IsChecked;
        }

        /// <summary>
        /// Each error is followed by CRLF. Nothing is shown when the field has no error.
        /// </summary>
        void DisplayErrors(string propertyName)
        {
            if (_viewModel.HasValidationError(propertyName))
            {
                var errors = _viewModel.GetErrors(propertyName);
                string stErrorMessage = string.Empty;

                foreach (var error in errors)
                {
                    stErrorMessage += error + "\r\n";
                }

                Application.Current.MainPage.DisplayAlert(string.Empty, stErrorMessage, "OK");
            }
        }
    }
}
