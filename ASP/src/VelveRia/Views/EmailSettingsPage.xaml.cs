using Xamarin.Forms;

namespace VelveRia.Views
{
    /// <summary>
    /// The e-mail marketing switch (EmailSettingsViewModel): loaded on appearing, saved on each
    /// toggle.
    /// </summary>
    public partial class EmailSettingsPage : ContentPage
    {
        EmailSettingsViewModel _viewModel;
        bool submitting;

        public EmailSettingsPage()
        {
            InitializeComponent();
            BindingContext = _viewModel = new EmailSettingsViewModel();
        }

        protected override async void OnAppearing()
        {
            base.OnAppearing();
            await _viewModel.Refresh();
        }

        async void swEmail_Toggled(object sender, ToggledEventArgs e)
        {
            // Toggles made by loading or by reverting a failed save are not saved again.
            if (_viewModel.IsLoading || submitting)
                return;
            submitting = true;
            _viewModel.IsChecked = e.Value;
            await _viewModel.Submit();
            submitting = false;
        }
    }
}
