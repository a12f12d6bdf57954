/*
 * Binds the page to a MorePageViewModel, starts loading its list off the UI thread, and turns taps
 * into Shell navigation. The back button goes to the home route, and a successful logout goes to
 * the walkthrough route.
 */
using VelveRia.Services;
using VelveRia.ViewModels;
using System;
using System.Threading.Tasks;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class MorePage : ContentPage
    {
        private MorePageViewModel _viewModel;

        public MorePage()
        {
            InitializeComponent();
            // The view model is also kept in a field, so later refresh calls act on the same
            // instance the bindings read.
            BindingContext = _viewModel = new MorePageViewModel();

            // runs asynchronously
            _ = Task.Run(async () =>
            {
                // The constructor does not await this load, so the page can appear before its
                // items are filled.
                await _viewModel.ExecuteRefreshListViewItemsCommand();

            });
        }

        protected override bool OnBackButtonPressed()
        {
            base.OnBackButtonPressed();
            Shell.Current.GoToAsync($"//HomePage");
            // Returning true marks the back press as handled, leaving the home navigation as the
            // page's response.
            return true;
        }

        private void ListView_ItemTapped(object sender, ItemTappedEventArgs e)
        {

        }

        private async void OnPartnersTapped(Object sender, EventArgs e)
        {
            await Shell.Current.GoToAsync($"PartnersPage");
        }
        private async void OnLogoutTapped(Object sender, EventArgs e)
        {
            var isLoggedOut = IdentityService.Logout(); // testing whether my service/ the logout method returns true

            // Navigation happens only when Logout returns true; otherwise the user stays on this
            // page.
            if (isLoggedOut)
                await Shell.Current.GoToAsync($"//WalkthroughPage"); // you logout back to the walkthrough page, not the login page
        }

        private async Task RefreshListAsync()
        {

            await _viewModel.ExecuteRefreshListViewItemsCommand();
           
        }
    }
}
