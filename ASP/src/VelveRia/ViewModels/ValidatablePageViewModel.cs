using System;
using System.Collections.Generic;
using System.Linq;

namespace VelveRia.ViewModels
{
    /// <summary>
    /// The base of the form view models. ValidateForm rebuilds _errors from the form's rules through
    /// ValidateProperty, which raises HasErrors after each rule; the pages update their error marks
    /// and the submit button on that notification.
    /// </summary>
    public abstract class ValidatablePageViewModel : BaseViewModel
    {
        protected readonly IDictionary<string, List<string>> _errors = new Dictionary<string, List<string>>();

        public bool HasErrors => _errors.Count > 0;

        public abstract bool ValidateForm(bool strict = false);

        /// <summary>
        /// Records error under propertyName when rule fails.
        /// </summary>
        protected void ValidateProperty(Func<bool> rule, string error, string propertyName)
        {
            if (!rule())
            {
                if (_errors.ContainsKey(propertyName))
                    _errors[propertyName].Add(error);
                else
                    _errors.Add(propertyName, new List<string> { error });
            }

            OnPropertyChanged(nameof(HasErrors));
        }

        public bool HasValidationError(string propertyName)
        {
            return GetErrors(propertyName).Any();
        }

        public IEnumerable<string> GetErrors(string propertyName)
        {
            if (_errors.ContainsKey(propertyName))
                return _errors[propertyName];
            return new List<string>();
        }
    }
}
