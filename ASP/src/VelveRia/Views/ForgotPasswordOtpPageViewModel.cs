/*
 * Holds the one-time code, new password and confirmation for a password reset, and checks all
 * three again whenever any of them changes. The supporter id, card number and token arrive as
 * navigation query parameters. Submit sends them to the data source. A null result clears the
 * stored authentication token and supporter id. Otherwise the result is used to log in, the card
 * number is remembered, and the app restarts at the home page.
 */
using System;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using VelveRia.Data;
using VelveRia.Models;
using VelveRia.Services;
using VelveRia.ViewModels;
using Xamarin.Essentials;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace VelveRia.Views {
    [QueryProperty(nameof(supporter_id), "s")]
    [QueryProperty(nameof(card_number), "cn")]
    [QueryProperty(nameof(OtpToken), "t")]
    public class ForgotPasswordOtpPageViewModel : ValidatablePageViewModel {
        #region Class properties

        public string supporter_id { get; set; }
        public string card_number { get; set; }

        string _OtpProperty;
        public string Otp {
            get { return _OtpProperty; }
            set { SetProperty(ref _OtpProperty, value); ValidateForm(); }
        }

        string _OtpTokenProperty;
        public string OtpToken {
            get { return _OtpTokenProperty; }
            // The token arrives URL-escaped in the query string, so it is unescaped before it is
            // stored and sent.
            set { SetProperty(ref _OtpTokenProperty, Uri.UnescapeDataString(value)); }
        }

        string _PasswordProperty;
        public string Password {
            get { return _PasswordProperty; }
            set { SetProperty(ref _PasswordProperty, value); ValidateForm(); }
        }

        string _ConfirmPasswordProperty;
        public string ConfirmPassword {
            get { return _ConfirmPasswordProperty; }
            set { SetProperty(ref _ConfirmPasswordProperty, value); ValidateForm(); }
        }

        #endregion

        #region Class methods

        public override bool ValidateForm(bool strict = false) {
            // Errors are rebuilt from scratch on every run, so only the current values count.
            _errors.Clear();

            // The null checks skip fields the user has not touched yet, so no per-field error
            // shows before any input.
            if (_OtpProperty != null) {
                ValidateProperty(() => Regex.IsMatch(_OtpProperty, "^[0-9]{5}$"), "Please enter the 5 digit account verification code", nameof(Otp));
            }

            if (_PasswordProperty != null) {
                // The pattern accepts 8 to 50 characters of any kind, so "abcdefgh" passes and a
                // 7-character value fails.
                ValidateProperty(() => Regex.IsMatch(_PasswordProperty, "^.{8,50}$"), "Your password must be longer than 8 characters", nameof(Password));
            }

            if (_ConfirmPasswordProperty != null) {
                ValidateProperty(() => _PasswordProperty == _ConfirmPasswordProperty, "Passwords dont match", nameof(ConfirmPassword));
            }

            // This catches empty fields under the "Submit" key. HasErrors is false only when all
            // three fields are non-empty and valid. For example, "12345", "abcdefgh" and
            // "abcdefgh" make this return true.
            if (String.IsNullOrEmpty(_OtpProperty) || String.IsNullOrEmpty(_PasswordProperty) || String.IsNullOrEmpty(_ConfirmPasswordProperty)) {
                ValidateProperty(() => false, "All fields are required", "Submit");
            }

            return (!HasErrors);
        }

        public async Task<bool> Submit() {
            var supporterData = new SupporterDataSource();
            var resetReq = new JSONSupporterPasswordResetRequestData();
            resetReq.supporter_id = supporter_id;
            resetReq.otp = Otp;
            resetReq.token = OtpToken;
            resetReq.password = Password;

            var resetResult = await supporterData.PasswordResetAsync(resetReq);

            // A null reply counts as failure and shows no alert here.
            if (resetResult == null) {
                Preferences.Set("AuthenticationToken", String.Empty);
                Preferences.Set("CurrentSupporterId", String.Empty);
                return false;
            }

            if (!await IdentityService.Login(resetResult)) {
                await Application.Current.MainPage.DisplayAlert(String.Empty, "An unexpected error has occurred and we could not log you in right now. If this problem persists, please call us on 0800 000 000.", "Ok");
                return false;
            }

            // This is read back to prefill the card number on the forgot-password page.
            Preferences.Set("LastLoggedInCardNumber", card_number);

            // The root page is replaced on the main thread, and the new shell is then sent to the
            // absolute HomePage route. That navigation is not awaited.
            Device.BeginInvokeOnMainThread(() => {
                Application.Current.MainPage = new AppShell();
                Shell.Current.GoToAsync("//HomePage");
            });

            return true;
        }

        #endregion
    }
}
