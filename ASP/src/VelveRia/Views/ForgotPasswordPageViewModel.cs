/*
 * Checks a password-recovery form holding a card number and an email or cell number, then runs
 * recovery in three steps: search for a matching supporter, request a one-time token, and open the
 * OTP page with the supporter id, token and card number in its query string. Setting either
 * property re-runs ValidateForm, which rebuilds the error set from scratch. Card and cell numbers
 * are matched after removing spaces and hyphens. Emails are upper-cased first, because the email
 * pattern lists only uppercase letters.
 */
using VelveRia.Data;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xamarin.Forms;

namespace VelveRia.Views
{
    public class ForgotPasswordPageViewModel : ViewModels.ValidatablePageViewModel
    {
        Regex regexCardNumber = new Regex(@"^[0-9]{16}$");
        Regex regexEmail = new Regex(@"^[A-Z0-9!#$%&'*+/=?^_`{|}~-]+(\.?[A-Z0-9!#$%&'*+/=?^_`{|}~-]+)*@([A-Z0-9-]{1,63}\.){0,8}[A-Z]{2,63}$");
        /// <summary>
        /// Matches the digits left after stripping separators, ten in all, so "082 123 4567"
        /// becomes "0821234567" and passes.
        /// </summary>
        Regex regexCellNumber = new Regex(@"^0(8[1234]|7[1234689]|6[012345678])[0-9]{7}$");
        public string CardNumber
        {
            get { return _CardNumberProperty; }
            set
            {
                SetProperty(ref _CardNumberProperty, value);
                ValidateForm();
            }
        }
        /// <summary>
        /// Null means the field was never set, and ValidateForm then skips it so an untouched form
        /// shows no error.
        /// </summary>
        string _CardNumberProperty = null;

        public string EmailOrCellNumber
        {
            get { return _EmailOrCellNumberProperty; }
            set
            {
                SetProperty(ref _EmailOrCellNumberProperty, value);
                ValidateForm();
            }
        }
        string _EmailOrCellNumberProperty = null;

        public override bool ValidateForm(bool strict = false)
        {
            // Errors are cleared first so the result reflects only the current values, and with
            // both fields null it returns true.
            _errors.Clear();
            if (_CardNumberProperty != null)
            {
                // "1234 5678-9012 3456" strips to sixteen digits and passes.
                ValidateProperty(() => regexCardNumber.IsMatch(_CardNumberProperty.Replace(" ", "").Replace("-", "")), "Your 16 digit VelveRia card number.", nameof(CardNumber));
            }
            if (_EmailOrCellNumberProperty != null)
            {
                // Either an email or a cell number satisfies this single field.
                ValidateProperty(() => regexEmail.IsMatch(_EmailOrCellNumberProperty.ToUpper()) || regexCellNumber.IsMatch(_EmailOrCellNumberProperty.Replace(" ", "").Replace("-", "")), "Your email address or cellphone number", nameof(EmailOrCellNumber));
            }
            return !HasErrors;
        }

        public async Task Submit()
        {
            // Phase 1, check if matching account exists.
            SupporterDataSource supporterDataSource = new SupporterDataSource();
            var requestData = new JSONSupporterSearchRequestData();
            // Separators are stripped the same way as during validation, so the search sees
            // exactly the digits that were checked.
            requestData.card_number = CardNumber.Replace(" ", "").Replace("-", "");
            if (regexEmail.IsMatch(_EmailOrCellNumberProperty.ToUpper()))
            {
                requestData.email_address = _EmailOrCellNumberProperty.ToUpper();
            }
            if (regexCellNumber.IsMatch(_EmailOrCellNumberProperty.Replace(" ", "").Replace("-", "")))
            {
                requestData.tellno = _EmailOrCellNumberProperty.Replace(" ", "").Replace("-", "");
            }
            IEnumerable<JSONSupporterProfileProperties> results = await supporterDataSource.SearchAsync(requestData);
            // An empty search result shows an alert and ends the flow before any token is
            // requested.
            if (results.Any() == false)
            {
                await Xamarin.Forms.Application.Current.MainPage.DisplayAlert("", "We couldnt find an account with those details. Check your card number and try again", "ok");
                return;
            }
            // Phase 2 Get OTP Token
            var token = await GetOtpToken(_EmailOrCellNumberProperty, results.First().firstname);
            // A null token from GetOtpToken and an empty one are treated alike as failure.
            if (string.IsNullOrEmpty(token))
            {
                await Xamarin.Forms.Application.Current.MainPage.DisplayAlert("", "There was a problem while trying to verify your account. Please try again in a few minutes.", "ok");
                return;
            }
            // Phase 3, send them to our Otp page.
            {
                // Values are escaped so characters such as & or = cannot break the query string.
                string s = Uri.EscapeDataString(results.First().supporter_id);
                string t = Uri.EscapeDataString(token);
                string cn = Uri.EscapeDataString(CardNumber.Replace(" ", "").Replace("-", ""));
                // Navigation is posted to the main thread, as the UI requires.
                Device.BeginInvokeOnMainThread(() => Xamarin.Forms.Shell.Current.GoToAsync($"ForgotPasswordOtpPage?s={s}&t={t}&cn={cn}"));
            }
        }

        public async Task<string> GetOtpToken(string handle, string firstname)
        {
            var dataSource = new OtpApi();
            // Any handle that fails the email pattern is sent as a cell number.
            string handle_type = regexEmail.IsMatch(handle.ToUpper()) ? "email" : "cellno";
            // Only cell numbers are stripped of separators, and the email goes as typed, not
            // upper-cased as in the search.
            JSONOtpToken otpToken = await dataSource.CreateOtpAsync(handle_type == "cellno" ? handle.Replace(" ", "").Replace("-", "") : handle, handle_type, firstname);
            if (otpToken == null)
            {
                return null;
            }
            return otpToken.token;
        }
    }
}
