/*
 * Shows a page bound to its view model, asks the model to refresh each time the page appears, and
 * sends the back button to the home route.
 */
using VelveRia.ViewModels;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class ManageCardsPage : ContentPage
    {
        TestCardsPageViewModel _viewModel;

        public ManageCardsPage()
        {
            InitializeComponent();
            // The field keeps the binding-context instance so OnAppearing can reach it.
            BindingContext = _viewModel = new TestCardsPageViewModel();

        }

        protected override void OnAppearing()
        {
            base.OnAppearing();
            _viewModel.onAppearing();
        }

        protected override bool OnBackButtonPressed()
        {
            base.OnBackButtonPressed();
            Shell.Current.GoToAsync("//HomePage");
            // Returning true stops the default back navigation, so only the home route runs.
            return true;
        }
    }
}
