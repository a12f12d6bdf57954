/*
 * Holds the sign-up form's input and checks it. Each text, date and password setter stores its
 * value and reruns ValidateForm, which rebuilds _errors from scratch for every field that has left
 * its starting state, or for all fields when strict is true; the two marketing flags skip
 * validation. The base class's HasErrors gives the result. GetOtpToken then uses the same email
 * pattern to choose a delivery channel and asks OtpApi for a token.
 */
using System;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using VelveRia.Data;
using VelveRia.ViewModels;

namespace VelveRia.Views
{
    /// <summary>
    /// The sign-up form. Each field is checked once it has been typed in; a strict check (on submit)
    /// also flags the fields never touched. The rules and messages are those of the profile and
    /// password-reset forms.
    /// </summary>
    public class SignupPageViewModel : ValidatablePageViewModel
    {
        public Regex regexEmail = new Regex(@"^[A-Z0-9!#$%&'*+/=?^_`{|}~-]+(\.?[A-Z0-9!#$%&'*+/=?^_`{|}~-]+)*@([A-Z0-9-]{1,63}\.){0,8}[A-Z]{2,63}$");
        /// <summary>
        /// The pattern needs ten digits: 0, a two-digit prefix from the listed sets, then seven
        /// more; "0821234567" is 0, 82, 1234567.
        /// </summary>
        public Regex regexCellNumber = new Regex(@"^0(8[1234]|7[1234689]|6[012345678])[0-9]{7}$");

        string _FirstNameProperty;
        public string FirstName
        {
            get => _FirstNameProperty;
            set { SetProperty(ref _FirstNameProperty, value); ValidateForm(); }
        }

        string _SurnameProperty;
        public string Surname
        {
            get => _SurnameProperty;
            set { SetProperty(ref _SurnameProperty, value); ValidateForm(); }
        }

        string _EmailOrCellNumberProperty;
        public string EmailOrCellNumber
        {
            get => _EmailOrCellNumberProperty;
            set { SetProperty(ref _EmailOrCellNumberProperty, value); ValidateForm(); }
        }

        DateTime _BirthdayProperty = DateTime.Today;
        public DateTime Birthday
        {
            get => _BirthdayProperty;
            set { SetProperty(ref _BirthdayProperty, value); ValidateForm(); }
        }

        string _PasswordProperty;
        public string Password
        {
            get => _PasswordProperty;
            set { SetProperty(ref _PasswordProperty, value); ValidateForm(); }
        }

        string _ConfirmPasswordProperty;
        public string ConfirmPassword
        {
            get => _ConfirmPasswordProperty;
            set { SetProperty(ref _ConfirmPasswordProperty, value); ValidateForm(); }
        }

        bool _MarketingVelveRia = true;
        public bool MarketingVelveRia
        {
            get => _MarketingVelveRia;
            set => SetProperty(ref _MarketingVelveRia, value);
        }

        bool _MarketingDrarario = true;
        public bool MarketingDrarario
        {
            get => _MarketingDrarario;
            set => SetProperty(ref _MarketingDrarario, value);
        }

        public override bool ValidateForm(bool strict = false)
        {
            // Clearing first drops messages for fields fixed since the last call, so only current
            // failures remain.
            _errors.Clear();

            if (_FirstNameProperty != null || strict)
            {
                // A null name is only reached when strict is true; it is checked as empty and
                // fails the 2-to-50 length rule.
                ValidateProperty(() => Regex.IsMatch(_FirstNameProperty ?? string.Empty, @"^.{2,50}$"), "Please choose a name that has at least 2, but not more than 50 characters", nameof(FirstName));
            }

            if (_SurnameProperty != null || strict)
            {
                ValidateProperty(() => Regex.IsMatch(_SurnameProperty ?? string.Empty, @"^.{2,50}$"), "Please enter a surname that has at least 2, but not more than 50 characters", nameof(Surname));
            }

            if (_EmailOrCellNumberProperty != null || strict)
            {
                string handle = _EmailOrCellNumberProperty ?? string.Empty;
                // Either form passes. The cell check strips spaces, dashes and brackets first, so
                // "(082) 123-4567" is tested as "0821234567".
                ValidateProperty(() => regexEmail.IsMatch(handle.ToUpper()) || regexCellNumber.IsMatch(handle.Replace(" ", "").Replace("-", "").Replace("(", "").Replace(")", "")), "Your email address or cellphone number", nameof(EmailOrCellNumber));
            }

            // Today is where the date picker starts, so the birthday counts as given once it differs.
            if (_BirthdayProperty != DateTime.Today || strict)
            {
                // A date that is not before now fails outright. Otherwise it must lie more than 18
                // years back, so a birthday 17 years ago fails and one 19 years ago passes.
                if (_BirthdayProperty < DateTime.Now)
                    ValidateProperty(() => _BirthdayProperty.AddYears(18) < DateTime.Now, "You must be older than 18 to be a supporter.", nameof(Birthday));
                else
                    ValidateProperty(() => false, "That doesnt seem to be a valid birthday.", nameof(Birthday));
            }

            if (_PasswordProperty != null || strict)
            {
                // The pattern accepts 8 to 50 characters, counting both ends.
                ValidateProperty(() => Regex.IsMatch(_PasswordProperty ?? string.Empty, "^.{8,50}$"), "Your password must be longer than 8 characters", nameof(Password));
            }

            if (_ConfirmPasswordProperty != null || strict)
            {
                // Every setter reruns the whole form, so changing Password also rechecks this
                // match.
                ValidateProperty(() => _PasswordProperty == _ConfirmPasswordProperty, "Passwords dont match", nameof(ConfirmPassword));
            }

            return !HasErrors;
        }

        /// <summary>
        /// Sends the one-time code to the e-mail address or cellphone number; returns the token that
        /// OtpPage validates the code with, or null.
        /// </summary>
        public async Task<string> GetOtpToken()
        {
            // EmailOrCellNumber must not be null here, or ToUpper throws. Any value that fails the
            // email pattern is sent as "cellno" with its formatting stripped, while an email is
            // sent as typed.
            string channel = regexEmail.IsMatch(EmailOrCellNumber.ToUpper()) ? "email" : "cellno";
            JSONOtpToken otpToken = await new OtpApi().CreateOtpAsync(channel == "cellno" ? EmailOrCellNumber.Replace(" ", "").Replace("-", "").Replace("(", "").Replace(")", "") : EmailOrCellNumber, channel, FirstName);
            // Returns null when the API returns no token object.
            return otpToken?.token;
        }
    }
}
