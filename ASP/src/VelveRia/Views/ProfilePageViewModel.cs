/*
 * Backs a profile form. Every public field setter stores its value and then calls ValidateForm,
 * which clears the error map and rebuilds it from scratch, so the errors always reflect the latest
 * values. RefreshProfileCommand fetches the profile from SupporterDataSource and assigns it on the
 * main thread. Submit sends the current values back and, when the reply is non-null, stores the
 * returned supporter id and greeting in CurrentUser and in Preferences.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using System.Text.RegularExpressions;
using Xamarin.Forms;
using VelveRia.ViewModels;
using VelveRia.Data;
using System.Runtime.CompilerServices;

using Xamarin.Essentials;
using Newtonsoft.Json;

namespace VelveRia.Views
{
    public class ProfilePageViewModel : BaseViewModel
    {
        string _FirstNameProperty;
        string _SurnameProperty;
        string _IdNumberProperty;
        string _PassportNumberProperty;
        /// <summary>
        /// Holds DateTime.MinValue until assigned. That value is in the past and more than 18 years
        /// back, so it passes the age rule.
        /// </summary>
        DateTime _BirthdayProperty;
        string _EmailAddressProperty;
        string _CellphoneNumberProperty;


        public string FirstName
        {
            get => _FirstNameProperty;
            set
            {
                // The value is stored before ValidateForm runs because the rules read the backing
                // fields, not the incoming value.
                SetProperty(ref _FirstNameProperty, value);
                ValidateForm();
            }
        }

        public string Surname
        {
            get => _SurnameProperty;
            set
            {
                SetProperty(ref _SurnameProperty, value);
                ValidateForm();
            }
        }

        public string IdNumber
        {
            get => _IdNumberProperty;
            set
            {
                SetProperty(ref _IdNumberProperty, value);
                ValidateForm();
            }
        }

        public string PassportNumber
        {
            get => _PassportNumberProperty;
            set
            {
                SetProperty(ref _PassportNumberProperty, value);
                ValidateForm();
            }
        }

        public DateTime Birthday
        {
            get => _BirthdayProperty;
            set
            {
                SetProperty(ref _BirthdayProperty, value);
                ValidateForm();
            }
        }

        public string EmailAddress
        {
            get => _EmailAddressProperty;
            set
            {
                SetProperty(ref _EmailAddressProperty, value);
                ValidateForm();
            }
        }

        public string CellphoneNumber
        {
            get => _CellphoneNumberProperty;
            set
            {
                SetProperty(ref _CellphoneNumberProperty, value);
                ValidateForm();
            }
        }

        public Command RefreshProfileCommand { get; }

        /// <summary>
        /// Maps a property name to its current messages. A property with no failures has no key at
        /// all, because ValidateForm clears the map on every run.
        /// </summary>
        private readonly IDictionary<string, List<string>> _errors =
            new Dictionary<string, List<string>>();

        public ProfilePageViewModel()
        {
            RefreshProfileCommand = new Command(async () => await ExecuteRefreshProfileCommand());
        }




        /// <summary>
        /// The fetch runs on the thread pool and the assignments run on the main thread, because
        /// each setter raises change notifications. BeginInvokeOnMainThread only queues the work,
        /// so this task can finish before the fields are updated.
        /// </summary>
        public async Task ExecuteRefreshProfileCommand()
        {
            await Task.Run(async () =>
            {
                var ds = new SupporterDataSource();

                var result = await ds.GetProfileAsync();

                // Each assignment triggers a full ValidateForm. After FirstName is set, ID and
                // passport are still unset, so the either/or errors appear briefly until later
                // assignments clear them.
                Device.BeginInvokeOnMainThread(() =>
                    {
                        FirstName = result.firstname;
                        Surname = result.surname;
                        IdNumber = result.id_number;
                        PassportNumber = result.passport_number;
                        // Parsed in the current culture; a null or unparseable server date leaves
                        // the birthday as it was.
                        if (DateTime.TryParse(result.date_of_birth, out DateTime birthday)) Birthday = birthday;
                        EmailAddress = result.email_address;
                        CellphoneNumber = result.cellno;
                    });
            });
        }


        #region validation

        /// <summary>
        /// The property name defaults to the caller's name, and a blank name makes the call do
        /// nothing. A failed rule appends its message to that property's list. HasErrors is
        /// recomputed after every call, whether the rule passed or not.
        /// </summary>
        protected void Validate(Func<bool> rule, string error, [CallerMemberName] string propertyName = "")
        {
            if (string.IsNullOrWhiteSpace(propertyName))
                return;

            if (!rule())
            {
                if (_errors.ContainsKey(propertyName))
                    _errors[propertyName].Add(error);
                else
                    _errors.Add(propertyName, new List<string> { error });
            }

            HasErrors = _errors.Count > 0;
            OnPropertyChanged(nameof(HasErrors));
        }

        protected void ValidateForm()
        {
            // Clearing first stops messages from piling up across keystrokes, since each run
            // re-adds only the rules that fail now.
            _errors.Clear();

            //only if we've started validating
            if (_FirstNameProperty != null)
            {
                // A null field counts as untouched and is skipped. An empty string is still
                // checked and fails, because the pattern needs 2 to 50 characters. For example,
                // "Al" passes and "A" fails.
                Validate(() =>
                {
                    // Rule 
                    return Regex.IsMatch(_FirstNameProperty, @"^.{2,50}$");
                }, "Please choose a name that has at least 2, but not more than 50 characters", nameof(FirstName));
            }

            //only if we've started validating
            if (_SurnameProperty != null)
            {
                Validate(() =>
                {
                    // Rule 
                    return Regex.IsMatch(_SurnameProperty, @"^.{2,50}$");
                }, "Please enter a surname that has at least 2, but not more than 50 characters", nameof(Surname));
            }

            // An empty ID is skipped here. Whether one is required is decided by the either/or
            // rule below.
            if (_IdNumberProperty != null && _IdNumberProperty.Length > 0)
            {
                Validate(() =>
                {
                    // Rule 
                    return Regex.IsMatch(_IdNumberProperty, "^[0-9]{10,13}$");
                }, "Your ID Number must consist of between 10 and 13 digits", nameof(IdNumber));
            }
            //only if we've started validating
            if (_PassportNumberProperty != null && _PassportNumberProperty.Length > 0)
            {
                // Both patterns must match. The first allows 5 to 50 capitals, digits, dashes,
                // whitespace or slashes, and the second needs at least one digit. So "AB-12345"
                // passes, while "ABCDE" fails on the digit check.
                Validate(() =>
                {
                    // Rule 
                    return Regex.IsMatch(_PassportNumberProperty, @"^[A-Z0-9-\s/\\]{5,50}$") && Regex.IsMatch(_PassportNumberProperty, "[0-9]+");
                }, "Your passport number must consist of a combination of at least 5 capital letters, numbers, dashes and slashes", nameof(PassportNumber));
            }
            // The same either/or rule is recorded under both IdNumber and PassportNumber so that
            // both fields show it. With both empty, each key gets one message.
            Validate(() =>
            {
                // Rule 
                return !String.IsNullOrEmpty(_PassportNumberProperty) || !String.IsNullOrEmpty(_IdNumberProperty);
            }, "If you dont have an ID Number, please provide a passport number and birthday", nameof(IdNumber));


            Validate(() =>
            {
                // Rule 
                return !String.IsNullOrEmpty(_PassportNumberProperty) || !String.IsNullOrEmpty(_IdNumberProperty);
            }, "If you dont have an ID Number, please provide a passport number and birthday", nameof(PassportNumber));

            if (_BirthdayProperty != null)
            {
                // For a past date, the rule adds 18 years and compares the result with now.
                // Someone born 17 years ago gets a sum in the future and fails.
                if (_BirthdayProperty < DateTime.Now)
                {
                    Validate(() =>
                    {
                        // Rule 
                        return _BirthdayProperty.AddYears(18) < DateTime.Now;
                    }, "You must be older than 18 to be a supporter.", nameof(Birthday));
                }
                else
                {
                    // This branch is reached only when the birthday is now or later. The rule
                    // repeats that same comparison, so it always records the message.
                    Validate(() =>
                    {
                        // Rule 
                        return _BirthdayProperty < DateTime.Now;
                    }, "That doesnt seem to be a valid birthday.", nameof(Birthday));
                }
            }

            //only if we've started validating
            if (_EmailAddressProperty != null && _EmailAddressProperty.Length > 0)
            {
                Regex ValidateEmailRegex = new Regex("^[A-Z0-9!#$%&'*+/=?^_`{|}~-]+(\\.?[A-Z0-9!#$%&'*+/=?^_`{|}~-]+)*@([A-Z0-9-]{1,63}\\.){0,8}[A-Z]{2,63}$");

                Validate(() =>
                {
                    // Rule 
                    return ValidateEmailRegex.IsMatch(_EmailAddressProperty.ToUpper());
                }, "That doesnt appear to be a valid email address.", nameof(EmailAddress));
            }

            if (_CellphoneNumberProperty != null && _CellphoneNumberProperty.Length > 0)
            {
                // The number must be a leading 0, one of the listed two-digit prefixes, and then 3
                // and 4 digits, each group optionally preceded by one whitespace character. Both
                // "082 123 4567" and "0821234567" pass. A "+" prefix fails.
                Regex ValidateCellphonenumberRegex = new Regex(@"^0(8[1234]|7[1234689]|6[012345678])\s?[0-9]{3}\s?[0-9]{4}$");

                Validate(() =>
                {
                    // Rule 
                    return ValidateCellphonenumberRegex.IsMatch(_CellphoneNumberProperty);
                }, "Please enter a valid RSA cellphone number", nameof(CellphoneNumber));
            }

            // At least one contact detail is required. Like the ID rule, it is recorded under both
            // field names.
            Validate(() =>
            {
                // Rule 
                return (!String.IsNullOrEmpty(_EmailAddressProperty) || !String.IsNullOrEmpty(_CellphoneNumberProperty));
            }, "Please provide either your cellphone number or your email address", nameof(EmailAddress));

            Validate(() =>
            {
                // Rule 
                return (!String.IsNullOrEmpty(_EmailAddressProperty) || !String.IsNullOrEmpty(_CellphoneNumberProperty));
            }, "Please provide either your cellphone number or your email address.", nameof(CellphoneNumber));
        }

        /// <summary>
        /// For a named property, GetErrors returns a List, so the cast succeeds. For a blank name
        /// it returns a SelectMany sequence, so the cast yields null and the result is false.
        /// </summary>
        public bool HasValidationError(string propertyName)
        {
            List<string> errors = GetErrors(propertyName) as List<string>;
            if (errors == null)
                return false;

            return errors.Any();
        }

        /// <summary>
        /// Raises a change notification for HasErrors without assigning it, so the flag keeps the
        /// value set by the last Validate call.
        /// </summary>
        public void ClearValidationErrors()
        {
            _errors.Clear();
            OnPropertyChanged(nameof(HasErrors));
        }

        private bool _hasErrors;
        public bool HasErrors
        {
            get => _hasErrors;
            set => SetProperty(ref _hasErrors, value);
        }

        /// <summary>
        /// A blank name returns every message, flattened. A known name returns the live list from
        /// the map. Any other name gets a new empty list.
        /// </summary>
        public IEnumerable<string> GetErrors(string propertyName)
        {
            if (string.IsNullOrWhiteSpace(propertyName))
                return _errors.SelectMany(x => x.Value);

            if (_errors.ContainsKey(propertyName) && _errors[propertyName].Any())
                return _errors[propertyName];

            return new List<string>();
        }
        #endregion



        /// <summary>
        /// The request is built straight from the current property values. The birthday is
        /// formatted as year-month-day with dashes.
        /// </summary>
        public async Task Submit()
        {

            var ds = new SupporterDataSource();

            var request = new JSONSupporterSaveRequestData
            {
                firstname = FirstName,
                surname = Surname,
                id_number = IdNumber,
                passport_number = PassportNumber,
                date_of_birth = Birthday.ToString("yyyy-MM-dd"),
                email_address = EmailAddress,
                cellno = CellphoneNumber
            };

            var result = await ds.UpdateProfileAsync(request);

            // A null reply leaves both CurrentUser and the stored preference as they were.
            if (result != null)
            {
                Models.CurrentUser.DisplayName = result.greeting;
                Models.CurrentUser.SupporterId = result.supporter_id;


                Services.JSONCurrentUser jSONCurrentUser = new Services.JSONCurrentUser
                {
                    supporter_id = result.supporter_id,
                    display_name = result.greeting
                };

                // Saved as a JSON string under the "CurrentUser" key, replacing any earlier value.
                Preferences.Set("CurrentUser", JsonConvert.SerializeObject(jSONCurrentUser));

            }
        }


    }
}
