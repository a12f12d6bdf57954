/*
 * Runs the account verification step of supporter signup: the user types a code, it is checked
 * against the server, and the signup is submitted. The view model gets the signup data and token
 * from the navigation query and holds the typed code, and the page reads all three through it. The
 * submit button follows the view model's error state. After a valid code, a successful submit logs
 * the user in and replaces the shell with the home page. A failed submit sends the user back to
 * the previous page.
 */
using System;
using System.ComponentModel;
using System.Text.RegularExpressions;
using System.Threading.Tasks;

using Xamarin.Forms;
using Xamarin.Forms.Xaml;
using Newtonsoft.Json;
using Xamarin.Essentials;

using VelveRia.Data;
using VelveRia.ViewModels;

namespace VelveRia.Views
{
    [Xamarin.Forms.Xaml.XamlCompilation(Xamarin.Forms.Xaml.XamlCompilationOptions.Compile)]
    public partial class OtpPage : ContentPage
    {
        OtpPageViewModel _viewModel;

        public OtpPage()
        {
            InitializeComponent();

            BindingContext = _viewModel = new OtpPageViewModel();
            // Each time the view model reports a change to HasErrors, the submit button is enabled
            // or disabled to match.
            _viewModel.PropertyChanged += _viewModel_PropertyChanged;
        }

        private void _viewModel_PropertyChanged(object sender, PropertyChangedEventArgs e)
        {
            if (e.PropertyName == nameof(_viewModel.HasErrors))
                btnSubmit.IsEnabled = !_viewModel.HasErrors;
        }

        /// <summary>
        /// Saves the button label and disables the button while the async checks run, then restores
        /// both. A wrong code only shows an alert.
        /// </summary>
        private async void btnSubmit_Clicked(object sender, EventArgs e)
        {
            var txt = btnSubmit.Text;

            btnSubmit.IsEnabled = false;
            btnSubmit.Text = "Submitting...";

            if (await _viewModel.ValidateOtp())
            {
                // Submit returns false on every failure path, so the page goes back one level. On
                // success the main page has already been replaced.
                if (!(await _viewModel.Submit()))
                {
                    // go back to parent
                    await Shell.Current.GoToAsync("..");
                }

            }
            else
            {
                await Application.Current.MainPage.DisplayAlert(string.Empty, "That is not the correct account verification code.", "Ok");
            }

            btnSubmit.IsEnabled = true;
            btnSubmit.Text = txt;
        }
    }


    /// <summary>
    /// The query keys "d" and "t" fill SignupData and OtpToken, and their setters URL-unescape the
    /// values.
    /// </summary>
    [QueryProperty("SignupData", "d")]
    [QueryProperty("OtpToken", "t")]
    public class OtpPageViewModel : ValidatablePageViewModel
    {
        #region Fields
        string _SignupData { get; set; }
        string _OtpProperty;
        string _OtpTokenProperty;
        #endregion

        #region Properties
        public string SignupData
        {
            get => _SignupData;
            set => _SignupData = Uri.UnescapeDataString(value);
        }

        public string Otp
        {
            get => _OtpProperty;
            set
            {
                SetProperty(ref _OtpProperty, value);
                // Every edit revalidates in non-strict mode, so HasErrors stays current as the
                // user types.
                ValidateForm(false);
            }
        }

        public string OtpToken
        {
            get => _OtpTokenProperty;
            set => SetProperty(ref _OtpTokenProperty, Uri.UnescapeDataString(value));
        }

        #endregion

        #region Methods
        public override bool ValidateForm(bool strict = false)
        {
            // Clearing first means the errors always reflect only the current value. A null code,
            // when nothing has been typed yet, adds no error.
            _errors.Clear();

            // Validate Otp
            if (_OtpProperty != null)
            {
                // Exactly five ASCII digits are required: "12345" passes, while "1234" or "12a45"
                // fails.
                ValidateProperty(() => Regex.IsMatch(_OtpProperty, @"^[0-9]{5}$"), "Please enter the 5 digit account verification code", nameof(Otp));
            }

            return !this.HasErrors;
        }

        public async Task<bool> ValidateOtp()
        {
            var api = new OtpApi();
            // The server checks the typed code together with the token that came from the query.
            return await api.ValidateOtpAsync(_OtpProperty, _OtpTokenProperty);
        }

        public async Task<bool> Submit()
        {
            var svc = new SupporterDataSource();
            // A null result shows an alert and returns false, which makes the page go back.
            var data = JsonConvert.DeserializeObject<JSONSupporterSignupRequestData>(_SignupData);
            if (data == null)
            {
                await Xamarin.Forms.Application.Current.MainPage.DisplayAlert("", "Sorry, something has gone wrong and we couldnt sumbit your data.", "OK");
                return false;
            }

            var response = await svc.SignupAsync(data);
            if (response == null)
            {
                // A null signup response clears the stored authentication token and supporter id
                // before returning false.
                Preferences.Set("AuthenticationToken", string.Empty);
                Preferences.Set("CurrentSupporterId", string.Empty);
                return false;
            }

            // Log user in
            if ((await Services.IdentityService.Login(response.token)) == false)
            {
                await Xamarin.Forms.Application.Current.MainPage.DisplayAlert(string.Empty, "An unexpected error has occurred and we could not log you in right now. If this problem persists, please call us on 0800 555 0100.", "Ok");
                return false;
            }
            else
            {

                if (response.card != null)
                    Preferences.Set("LastLoggedInCardNumber", response.card.card_number);

                // Replacing the main page is marshalled to the UI thread. The new shell must exist
                // before the absolute route "//HomePage" can be resolved.
                Device.BeginInvokeOnMainThread(() =>
                {
                    Application.Current.MainPage = new AppShell();
                    Shell.Current.GoToAsync("//HomePage");
                });
            }

            return true;
        }
        #endregion
    }

}
