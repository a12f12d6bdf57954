/*
 * Code-behind for the forgot-password form. It creates its view model as the binding context and
 * prefills the card number from the stored preference. Whenever the view model reports a change to
 * HasErrors, it copies that state into the error icons, text colours and the submit button's
 * enabled state. Tapping a field label shows that field's messages in an alert.
 */
using System;
using VelveRia.Data;
using VelveRia.Services;
using VelveRia.ViewModels;
using Xamarin.CommunityToolkit.Helpers;
using Xamarin.Essentials;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;
using SettingsPlugin = Plugin.Settings.CrossSettings;
using SettingsInterface = Plugin.Settings.Abstractions.ISettings;

namespace VelveRia.Views {
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class ForgotPasswordPage : ContentPage {
        ForgotPasswordPageViewModel _viewModel = null;

        #region Constructors

        public ForgotPasswordPage() {
            InitializeComponent();
            BindingContext = _viewModel = new ForgotPasswordPageViewModel();
            _viewModel.PropertyChanged += _viewModel_PropertyChanged;
            txtCardNumber.Text = Preferences.Get("LastLoggedInCardNumber", String.Empty);
        }

        private void _viewModel_PropertyChanged(object sender, System.ComponentModel.PropertyChangedEventArgs e) {
            // Only HasErrors changes trigger a refresh, and each field's icon and colour are
            // worked out again at the same time.
            if (e.PropertyName == "HasErrors") {
                // An invalid field shows the icon glyph followed by a space, and a valid field
                // shows an empty string.
                imgCardNumberError.Text = (_viewModel.HasValidationError("CardNumber") ? "\uF06A " : "");
                lblCardNumber.TextColor = txtCardNumber.TextColor = (_viewModel.HasValidationError("CardNumber") ? ColourResources.CopyDanger : ColourResources.CopyNormal);

                imgEmailOrCellNumberError.Text = (_viewModel.HasValidationError("EmailOrCellNumber") ? "\uF06A " : "");
                lblEmailOrCellNumber.TextColor = txtEmailOrCellNumber.TextColor = (_viewModel.HasValidationError("EmailOrCellNumber") ? ColourResources.CopyDanger : ColourResources.CopyNormal);

                btnSubmit.IsEnabled = (!_viewModel.HasErrors);
            }
        }

        #endregion

        #region Control event handlers

        void lblCardNumber_Tapped(object sender, System.EventArgs e) {
            DisplayErrors("CardNumber");
        }

        void lblContact_Tapped(object sender, System.EventArgs e) {
            DisplayErrors("EmailOrCellNumber");
        }

        async void btnSubmit_Clicked(object sender, System.EventArgs e) {
            // The button stays disabled while Submit runs, which stops a second tap. The finally
            // block restores it from the validation state even if Submit throws. Submit's bool
            // result is ignored.
            btnSubmit.IsEnabled = false;
            try {
                await _viewModel.Submit();
            } finally {
                btnSubmit.IsEnabled = (!_viewModel.HasErrors);
            }
        }

        #endregion

        #region Class methods

        /// <summary>
        /// Each message is followed by CRLF, so "A" and "B" become "A\r\nB\r\n". Nothing appears
        /// when the property has no error, and the alert is not awaited.
        /// </summary>
        void DisplayErrors(string propertyName) {
            if (_viewModel.HasValidationError(propertyName)) {
                var messages = _viewModel.GetErrors(propertyName);
                var message = "";
                foreach (var m in messages) {
                    message += $"{m}\r\n";
                }

                Xamarin.Forms.Application.Current.MainPage.DisplayAlert(String.Empty, message, "OK");
            }
        }

        #endregion
    }
}
