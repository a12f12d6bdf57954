/*
 * Validates a new password and its confirmation as they are typed, then saves them. Each setter
 * reruns ValidateForm in lenient mode, where a field still null is skipped, so an untouched form
 * shows no errors. Submit validates strictly, so empty fields fail there.
 */
using System;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using VelveRia.Data;
using VelveRia.Services;
using Xamarin.Forms;

namespace VelveRia.ViewModels
{
    /// <summary>
    /// A new password and its confirmation, with the rules of the password-reset form. A saved
    /// password comes with a new token, which replaces the stored one.
    /// </summary>
    public class ChangePasswordPageViewModel : ValidatablePageViewModel
    {
        string _NewPasswordProperty;
        public string NewPassword
        {
            get => _NewPasswordProperty;
            set { SetProperty(ref _NewPasswordProperty, value); ValidateForm(); }
        }

        string _ConfirmNewPasswordProperty;
        public string ConfirmNewPassword
        {
            get => _ConfirmNewPasswordProperty;
            set { SetProperty(ref _ConfirmNewPasswordProperty, value); ValidateForm(); }
        }

        public override bool ValidateForm(bool strict = false)
        {
            // Errors are rebuilt on each call, so a corrected field loses its old message.
            _errors.Clear();

            if (_NewPasswordProperty != null || strict)
            {
                // Null counts as empty. The pattern accepts 8 to 50 characters with no line break,
                // so exactly 8 passes and 51 fails.
                ValidateProperty(() => Regex.IsMatch(_NewPasswordProperty ?? string.Empty, "^.{8,50}$"), "Your password must be longer than 8 characters", nameof(NewPassword));
            }

            if (_ConfirmNewPasswordProperty != null || strict)
            {
                // Each setter revalidates both fields, so editing NewPassword after the
                // confirmation rechecks the match.
                ValidateProperty(() => _NewPasswordProperty == _ConfirmNewPasswordProperty, "Passwords dont match", nameof(ConfirmNewPassword));
            }

            return !HasErrors;
        }

        public async Task<bool> Submit()
        {
            if (!ValidateForm(true))
                return false;

            var result = await new SupporterDataSource().SetPasswordAsync(new JSONSetPasswordRequestData
            {
                password = NewPassword,
                confirm = ConfirmNewPassword
            });
            // A null result keeps the page open and returns false.
            if (result == null)
                return false;

            if (!String.IsNullOrEmpty(result.token))
                IdentityService.SetAuthenticationToken(result.token);

            // The shell navigates back only after a save, before true is returned.
            await Shell.Current.GoToAsync("..");
            return true;
        }
    }
}
