/*
 * Shows a beneficiary profile from its view model, refreshing it each time the page appears and
 * updating the banner and thumbnail images when the view model reports a new profile. The support
 * and stop-supporting buttons disable themselves and show progress text while the view model call
 * runs, then restore their look. Tapping the description switches it between a short and an
 * expanded view.
 */
using System;
using System.Threading.Tasks;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class BeneficiaryProfilePage : ContentPage
    {
        private BeneficiaryProfilePageViewModel _viewModel;
        public BeneficiaryProfilePage()
        {
            InitializeComponent();

            BindingContext = _viewModel = new BeneficiaryProfilePageViewModel();
        }
        protected override void OnAppearing()
        {
            base.OnAppearing();
            // The refresh runs on a background task and is not awaited, so the page appears before
            // the data arrives and the images are set later by the PropertyChanged handler.
            Task.Run(async () => {
                    await _viewModel.ExecuteRefreshBeneficiaryProfileCommand();
            });
            _viewModel.PropertyChanged += _viewModel_PropertyChanged;

        }

        private void _viewModel_PropertyChanged(object sender, System.ComponentModel.PropertyChangedEventArgs e)
        {
            if (e.PropertyName.Equals("BeneficiaryProfile"))
            {
                // A null profile clears both sources and placeholders, so images from an earlier
                // profile do not remain on screen.
                if (_viewModel.BeneficiaryProfile != null)
                {
                    // The placeholder is set before the source, so the fallback image is already
                    // in place if loading the URL fails.
                    imgBanner.ErrorPlaceholder = _viewModel.BeneficiaryProfile.DefaultBannerImage;
                    imgBanner.Source = _viewModel.BeneficiaryProfile.ImageUrl;

                    imgThumbnail.ErrorPlaceholder = _viewModel.BeneficiaryProfile.DefaultThumbnailImage;
                    imgThumbnail.Source = _viewModel.BeneficiaryProfile.ThumbnailUrl;
                }
                else {
                    imgBanner.Source = null;
                    imgBanner.ErrorPlaceholder = null;

                    imgThumbnail.Source = null;
                    imgThumbnail.ErrorPlaceholder = null;
                }
            }
        }
        private async void btnSupport_Clicked(object sender, EventArgs e)
        {
            // The original label is kept for restoring after the call, and disabling the button
            // blocks repeat taps while the call is awaited.
            var txt = btnSupport.Text;
            btnSupport.IsEnabled = false;
            btnSupport.Text = "Submitting...";
            await _viewModel.Support();
            btnSupport.IsEnabled = true;
            btnSupport.Text = txt;
        }

        private async void btnStopSupporting_Clicked(object sender, EventArgs e)
        {
            // Background, text colour and corner radius are saved alongside the text and all are
            // put back after UnSupport completes.
            var origTxt = btnStopSupporting.Text;
            var origBackgroundColor = btnStopSupporting.BackgroundColor;
            var origtextColor = btnStopSupporting.TextColor;
            var origCornerRadius = btnStopSupporting.CornerRadius;

            btnStopSupporting.IsEnabled = false;
            btnStopSupporting.Text = "Submitting...";

            await _viewModel.UnSupport();
            btnStopSupporting.IsEnabled = true;
            btnStopSupporting.BackgroundColor = origBackgroundColor;
            btnStopSupporting.CornerRadius = origCornerRadius;
            btnStopSupporting.TextColor = origtextColor;
            btnStopSupporting.Text = origTxt;
        }

        private void lblDescription_Tapped(object sender, EventArgs e)
        {
            // Any value other than 2 collapses to 2 lines, and 2 expands to 99 lines, so 2 becomes
            // 99 and 99 becomes 2.
            lblDescription.MaxLines = lblDescription.MaxLines == 2 ? 99 : 2;
        }
    }
}
