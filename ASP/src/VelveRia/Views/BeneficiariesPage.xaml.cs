/*
 * Shows the beneficiaries screen, bound to a view model that the constructor creates and listens
 * to. When the featured beneficiary changes, its banner and thumbnail images are copied into two
 * image controls, or cleared when there is none. Each time the page appears, the view model
 * refreshes, told whether the beneficiary cache is dirty. Search and add both open a
 * platform-specific search page, and back goes to the home route.
 */
using VelveRia.Data;
using VelveRia.ViewModels;
using System;
using System.Threading.Tasks;
using Xamarin.Essentials;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class BeneficiariesPage : ContentPage
    {
        public BeneficiaryPageViewModel _viewModel;
        public BeneficiariesPage()
        {
            InitializeComponent();
            BindingContext = _viewModel = new BeneficiaryPageViewModel();
            // Subscribing here means the image controls follow FeaturedBeneficiary for the page's
            // whole lifetime.
            _viewModel.PropertyChanged += _viewModel_PropertyChanged;
        }

        private void _viewModel_PropertyChanged(object sender, System.ComponentModel.PropertyChangedEventArgs e)
        {
            // Changes to any other view model property are ignored.
            if (e.PropertyName.Equals(nameof(_viewModel.FeaturedBeneficiary)))
            {
                if (_viewModel.FeaturedBeneficiary != null)
                {
                    // Each image gets the beneficiary's default image as its error placeholder
                    // alongside its URL source.
                    imgFeaturedBeneficiaryBanner.ErrorPlaceholder = _viewModel.FeaturedBeneficiary.DefaultBannerImage;
                    imgFeaturedBeneficiaryBanner.Source = _viewModel.FeaturedBeneficiary.ImageUrl;
                    imgFeaturedBeneficiaryThumbnail.ErrorPlaceholder = _viewModel.FeaturedBeneficiary.DefaultThumbnailImage;
                    imgFeaturedBeneficiaryThumbnail.Source = _viewModel.FeaturedBeneficiary.ThumbnailUrl;
                }
                else
                {
                    // Clearing both source and placeholder leaves no image from a previously
                    // featured beneficiary on screen.
                    imgFeaturedBeneficiaryBanner.Source = null;
                    imgFeaturedBeneficiaryBanner.ErrorPlaceholder = null;
                    imgFeaturedBeneficiaryThumbnail.Source = null;
                    imgFeaturedBeneficiaryThumbnail.ErrorPlaceholder = null;
                }
            }
        }

        protected override void OnAppearing()
        {            
            base.OnAppearing();
            // The refresh runs on a background thread, so OnAppearing returns without waiting for
            // it.
            Task.Run(async () => await _viewModel.ExecuteRefreshPageCommand(BeneficiaryDataSource.IsCacheDirty()));			
        }

        protected override bool OnBackButtonPressed()
        {
            base.OnBackButtonPressed();
            Shell.Current.GoToAsync("//HomePage");
            // Returning true marks the back press as handled, so the default back navigation does
            // not also run.
            return true;
        }

        private void SearchToolbarItem_Clicked(object sender, EventArgs e)
        {
            // iOS gets its own search page; every other platform uses BeneficiarySearchPage.
            if (DeviceInfo.Platform.Equals(DevicePlatform.iOS))
            {
                Shell.Current.GoToAsync(nameof(iOSBeneficiarySearchPage));
            }
            else
            {
                Shell.Current.GoToAsync(nameof(BeneficiarySearchPage));
            }
        }

        private void btnAddBeneficiary_Clicked(object sender, EventArgs e)
        {
            if (DeviceInfo.Platform.Equals(DevicePlatform.iOS))
            {
                Shell.Current.GoToAsync(nameof(iOSBeneficiarySearchPage));
            }
            else
            {
                Shell.Current.GoToAsync(nameof(BeneficiarySearchPage));
            }
            
        }

        private void lblBeneficiaryInfo_Tapped(object sender, EventArgs e)
        {
            // The alert has an empty title and one dismiss button.
            Application.Current.MainPage.DisplayAlert(string.Empty, "You can support up to 3 beneficiaries. The funds you help raise will be shared equaly between them.", "Ok");
        }
    }
    
}
