/*
 * Connects a password-change form to its view model. Whenever the view model raises HasErrors, the
 * page recolours the new-password and confirmation fields, sets their error markers, and enables
 * submit only when no errors remain. Tapping a field's label shows that field's messages in an
 * alert. Submitting disables the button and shows progress text while Submit runs. A show-password
 * checkbox, also toggled by its caption, unmasks both entries together.
 */
using System;
using System.Threading.Tasks;
using VelveRia.ViewModels;
using Xamarin.Forms;

namespace VelveRia.Views
{
    public partial class ChangePasswordPage : ContentPage
    {
        ChangePasswordPageViewModel _viewModel;

        public ChangePasswordPage()
        {
            InitializeComponent();

            BindingContext = _viewModel = new ChangePasswordPageViewModel();
            _viewModel.PropertyChanged += _viewModel_PropertyChanged;

        }

        void _viewModel_PropertyChanged(object sender, System.ComponentModel.PropertyChangedEventArgs e)
        {
            // Other notifications are ignored; both fields are re-checked on every HasErrors
            // change because the event does not say which field changed.
            if (e.PropertyName == "HasErrors")
            {
                if (_viewModel.HasValidationError("NewPassword"))
                {
                    this.imgNewPasswordError.Text = "\uF06A ";
                    this.lblNewPassword.TextColor = this.txtNewPassword.TextColor = ColourResources.CopyDanger;

                }
                else
                {
                    this.imgNewPasswordError.Text = @"";
                    this.lblNewPassword.TextColor = this.txtNewPassword.TextColor = ColourResources.CopyNormal;
                }

                if (_viewModel.HasValidationError("ConfirmNewPassword"))
                {
                    this.imgConfirmNewPasswordError.Text = "\uF06A ";
                    this.lblConfirmNewPassword.TextColor = this.txtConfirmNewPassword.TextColor = ColourResources.CopyDanger;

                }
                else
                {
                    this.imgConfirmNewPasswordError.Text = @"";
                    this.lblConfirmNewPassword.TextColor = this.txtConfirmNewPassword.TextColor = ColourResources.CopyNormal;
                }

                // Submit stays disabled while any validation error exists.
                btnSubmit.IsEnabled = _viewModel.HasErrors ? false : true;
            }
        }

        void lblNewPassword_Tapped(object sender, EventArgs e)
        {
            // The alert task is discarded so the tap handler returns at once.
            var _ = DisplayErrors("NewPassword");
        }

        void lblConfirmNewPassword_Tapped(object sender, EventArgs e)
        {
            var _ = DisplayErrors("ConfirmNewPassword");
        }

        async Task DisplayErrors(string propertyName)
        {
            if (_viewModel.HasValidationError(propertyName))
            {
                var errors = _viewModel.GetErrors(propertyName);

                var outputText = "";

                foreach (var error in errors)
                {
                    // Puts one message per line, e.g. errors "a" and "b" give "a\r\nb\r\n".
                    outputText = outputText + error + "\r\n";
                }

                await Application.Current.MainPage.DisplayAlert(string.Empty, outputText, "OK");
            }
        }

        async void btnSubmit_Clicked(object sender, EventArgs e)
        {
            // Kept so the caption can be restored after the await.
            string buttonText = btnSubmit.Text;

            // Disabling before awaiting stops a second tap from submitting again while Submit is
            // running.
            btnSubmit.IsEnabled = false;

            btnSubmit.Text = "Saving...";

            await _viewModel.Submit();

            btnSubmit.IsEnabled = true;

            btnSubmit.Text = buttonText;
        }

        void chkShowPassword_CheckedChanged(object sender, CheckedChangedEventArgs e)
        {
            // Entries are masked exactly when the box is unchecked.
            this.txtNewPassword.IsPassword = this.txtConfirmNewPassword.IsPassword = !chkShowPassword.IsChecked;
        }

        void wtShowPassword_Tapped(object sender, EventArgs e)
        {
            // Flipping IsChecked raises CheckedChanged, so the masking follows through the handler
            // above.
            chkShowPassword.IsChecked = !chkShowPassword.IsChecked;
        }
    }
}
