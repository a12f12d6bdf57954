/*
 * Code-behind for a signup form whose view model is both the binding context and the source of
 * validation state. Each time the view model raises a change for HasErrors, the page recolours
 * every field's label and entry, sets its error marker text and enables or disables the submit
 * button. Tapping a field's label shows that field's errors in an alert. Submitting validates the
 * form, awaits an OTP token, serialises the form to JSON and navigates to OtpPage with the data
 * and token in the query string.
 */
namespace VelveRia.Views
{
    using System;
    using System.Collections.Generic;
    using System.Text.RegularExpressions;
    using Data;
    using Xamarin.Forms;
    using Xamarin.Forms.Xaml;

    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class SignupPage : ContentPage
    {
        private SignupPageViewModel _viewModel;

        public SignupPage()
        {
            InitializeComponent();

            // The same instance is bound and kept in the field, so handlers read the values that
            // the bindings write.
            BindingContext = _viewModel = new SignupPageViewModel();

            _viewModel.PropertyChanged += _viewModel_PropertyChanged;
        }

        private void _viewModel_PropertyChanged(object sender, System.ComponentModel.PropertyChangedEventArgs e)
        {
            // The page reacts only to HasErrors changes, so markers refresh when the view model
            // raises that event and not on each keystroke.
            if (e.PropertyName == nameof(_viewModel.HasErrors))
            {
                imgFirstNameError.Text = _viewModel.HasValidationError(nameof(_viewModel.FirstName)) ? "\uf06a " : "";
                lblFirstName.TextColor = txtFirstName.TextColor = _viewModel.HasValidationError(nameof(_viewModel.FirstName)) ? ColourResources.CopyDanger : ColourResources.CopyNormal;
                imgSurnameError.Text = _viewModel.HasValidationError(nameof(_viewModel.Surname)) ? "\uf06a " : "";
                lblSurname.TextColor = txtSurname.TextColor = _viewModel.HasValidationError(nameof(_viewModel.Surname)) ? ColourResources.CopyDanger : ColourResources.CopyNormal;
                imgEmailOrCellNumber.Text = _viewModel.HasValidationError(nameof(_viewModel.EmailOrCellNumber)) ? "\uf06a " : "";
                lblEmailOrCellNumber.TextColor = txtEmailOrCellNumber.TextColor = _viewModel.HasValidationError(nameof(_viewModel.EmailOrCellNumber)) ? ColourResources.CopyDanger : ColourResources.CopyNormal;
                imgBirthday.Text = _viewModel.HasValidationError(nameof(_viewModel.Birthday)) ? "\uf06a " : "";
                lblBirthday.TextColor = txtBirthday.TextColor = _viewModel.HasValidationError(nameof(_viewModel.Birthday)) ? ColourResources.CopyDanger : ColourResources.CopyNormal;
                // The password fields are checked under the literal keys "Password" and
                // "ConfirmPassword", which must match the names the view model files their errors
                // under.
                imgNewPasswordError.Text = _viewModel.HasValidationError("Password") ? "\uf06a " : "";
                lblNewPassword.TextColor = txtNewPassword.TextColor = _viewModel.HasValidationError("Password") ? ColourResources.CopyDanger : ColourResources.CopyNormal;
                imgConfirmNewPasswordError.Text = _viewModel.HasValidationError("ConfirmPassword") ? "\uf06a " : "";
                lblConfirmNewPassword.TextColor = txtConfirmNewPassword.TextColor = _viewModel.HasValidationError("ConfirmPassword") ? ColourResources.CopyDanger : ColourResources.CopyNormal;
                // Submit stays disabled while any error exists, so ValidateForm below runs only
                // once the page already shows no errors.
                btnSubmit.IsEnabled = !_viewModel.HasErrors;
            }
        }

        private void lblCardNumber_Tapped(object sender, EventArgs e)
        {
            DisplayErrors("CardNumber");
        }

        private void lblNewPassword_Tapped(object sender, EventArgs e)
        {
            DisplayErrors("Password");
        }

        private void lblConfirmNewPassword_Tapped(object sender, EventArgs e)
        {
            DisplayErrors("ConfirmPassword");
        }

        private void chkShowPassword_CheckedChanged(object sender, CheckedChangedEventArgs e)
        {
            // Both entries are masked together, and masking is the inverse of the checkbox, so
            // checked means visible.
            txtNewPassword.IsPassword = txtConfirmNewPassword.IsPassword = !chkShowPassword.IsChecked;
        }

        private void wtShowPassword_Tapped(object sender, EventArgs e)
        {
            // Flipping IsChecked raises CheckedChanged, which does the masking, so tapping this
            // text and tapping the box behave alike.
            chkShowPassword.IsChecked = !chkShowPassword.IsChecked;
        }

        private void lblFirstName_Tapped(object sender, EventArgs e)
        {
            DisplayErrors("FirstName");
        }

        private void lblSurname_Tapped(object sender, EventArgs e)
        {
            DisplayErrors("Surname");
        }

        private void lblBirthday_Tapped(object sender, EventArgs e)
        {
            DisplayErrors("Birthday");
        }

        private void lblEmailOrCellNumber_Tapped(object sender, EventArgs e)
        {
            DisplayErrors("EmailOrCellNumber");
        }

        private async void btnSubmit_Clicked(object sender, EventArgs e)
        {
            if (_viewModel.ValidateForm(true))
            {
                // Disabling the button while the token request is awaited blocks a second
                // submission.
                btnSubmit.IsEnabled = false;
                string token = await _viewModel.GetOtpToken();
                // After the await the button is enabled again only if the view model still reports
                // no errors.
                btnSubmit.IsEnabled = !_viewModel.HasErrors;

                // With a null or empty token nothing is navigated and the user stays on this page.
                if (!string.IsNullOrEmpty(token))
                {
                    Regex emailRegex = _viewModel.regexEmail;
                    Regex cellNumberRegex = _viewModel.regexCellNumber;
                    string encodedParameterData = Uri.EscapeDataString(Newtonsoft.Json.JsonConvert.SerializeObject(new JSONSupporterSignupRequestData
                    {
                        firstname = _viewModel.FirstName,
                        surname = _viewModel.Surname,
                        date_of_birth = _viewModel.Birthday.ToString("yyyy-MM-dd"),
                        email_address = emailRegex.IsMatch(_viewModel.EmailOrCellNumber.ToUpper()) ? _viewModel.EmailOrCellNumber.ToUpper() : string.Empty,
                        cellno = cellNumberRegex.IsMatch(_viewModel.EmailOrCellNumber.Replace(" ", "").Replace("-", "").Replace("(", "").Replace(")", "")) ? _viewModel.EmailOrCellNumber.Replace(" ", "").Replace("-", "").Replace("(", "").Replace(")", "") : string.Empty,
                        password = _viewModel.Password,
                        consent_marketing_ms = _viewModel.MarketingVelveRia,
                        consent_marketing_ww = _viewModel.MarketingDrarario
                    }));
                    // Both values are percent-escaped so characters such as '&', '=' or '"' in the
                    // JSON or token cannot split the query string.
                    string encodedToken = Uri.EscapeDataString(token);

                    // The route name and the parameter keys d and t must match what the OTP page
                    // reads.
                    await Xamarin.Forms.Shell.Current.GoToAsync($"OtpPage?d={encodedParameterData}&t={encodedToken}");
                }
            }
        }

        private void DisplayErrors(string propertyName)
        {
            // With no errors for the property the tap does nothing, so no empty alert appears.
            if (_viewModel.HasValidationError(propertyName))
            {
                IEnumerable<string> errors = _viewModel.GetErrors(propertyName);
                string errorSummary = "";

                // Each error is followed by CRLF, so errors "A" and "B" give "A\r\nB\r\n",
                // including a trailing line break.
                foreach (string error in errors)
                    errorSummary += error + "\r\n";

                // The alert uses the application's main page, has an empty title and is not
                // awaited.
                Application.Current.MainPage.DisplayAlert(string.Empty, errorSummary, "OK");
            }
        }

        private void lblVelveRiaComms_Tapped(object sender, EventArgs e)
        {
            // Toggling the checkbox updates MarketingVelveRia through its binding.
            chkMarketingVelveRia.IsChecked = !chkMarketingVelveRia.IsChecked;
        }

        private void lblDrararioComms_Tapped(object sender, EventArgs e)
        {
            // Toggling the checkbox updates MarketingDrarario through its binding.
            chkMarketingDrarario.IsChecked = !chkMarketingDrarario.IsChecked;
        }

        private void chkMarketingVelveRia_CheckedChanged(object sender, CheckedChangedEventArgs e)
        {
        }

        private void chkMarketingDrarario_CheckedChanged(object sender, CheckedChangedEventArgs e)
        {
        }
    }
}
