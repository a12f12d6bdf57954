/*
 * Debounces search text into the view model's FirstPage, loads the first page on the first
 * appearance, asks for the next page when the last loaded item scrolls into view, and navigates to
 * a profile route when an item is selected. The view model is both the binding context and the
 * state these handlers share.
 */
using VelveRia.ViewModels;
using System;
using System.ComponentModel;
using System.Threading.Tasks;
using Xamarin.Essentials;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class BeneficiarySearchPage : ContentPage
    {
        BeneficiarySearchPageViewModel _viewModel;
        /// <summary>
        /// Counts pending debounce timers; only the timer that brings it back to zero runs a
        /// search.
        /// </summary>
        int refreshTimers = 0;
        protected int appearances = 0;

        public Command BeneficiarySelectedCommand { get; }

        public BeneficiarySearchPage()
        {
            InitializeComponent();
            BeneficiarySelectedCommand = new Command(async id => await ExecuteBeneficiarySelectedCommand(id));

            BindingContext = _viewModel = new BeneficiarySearchPageViewModel();
            searchHandler.PropertyChanged += SearchHandler_PropertyChanged;
            // On platforms other than iOS, the list's refresh indicator follows the view model's
            // IsBusy.
            if (!DeviceInfo.Platform.Equals(DevicePlatform.iOS))
                BeneficiarySearchListView.SetBinding(ListView.IsRefreshingProperty, "IsBusy");
        }

        protected override void OnAppearing()
        {
            base.OnAppearing();
            appearances++;
            if (appearances == 1)
            {
                _viewModel.FirstPage(searchHandler.Query);
            }
            // Added on the first appearance only, so handlers do not pile up on each return.
            if (appearances == 1)
            BeneficiarySearchListView.ItemAppearing += (sender, e) =>
            {
                // Loads more only if the appearing item is the last loaded one, scroll updates
                // aren't blocked, and another page exists.
                if (_viewModel.BeneficiarySearchListViewItems.Count > 0 && e.Item == _viewModel.BeneficiarySearchListViewItems[_viewModel.BeneficiarySearchListViewItems.Count - 1] && _viewModel.preventScrollUpdate == false && _viewModel.HasNextPage)
                {
                    _viewModel.NextPage(BeneficiarySearchListView);
                }
            };
        }

        void SearchHandler_PropertyChanged(object sender, PropertyChangedEventArgs e)
        {
            //This is a device timer used to delay the text string from calling the server until a specified amount of time has passed:
            if (e.PropertyName != "Query")
                return;
            refreshTimers++;
            // Typing "abc" quickly starts three timers: the first two expire at counts 2 and 1 and
            // do nothing, and the third reaches 0 and searches.
            Device.StartTimer(TimeSpan.FromMilliseconds(1000), () =>
            {
                refreshTimers--;
                if (refreshTimers == 0)
                {
                    // Needs three or more characters; an empty query is also sent.
                    if (searchHandler.Query.Length > 2 || searchHandler.Query.Length == 0)
                    {
                        _viewModel.FirstPage(searchHandler.Query);
                    }
                }
                // Returning false makes each timer fire once.
                return false;
            });
        }

        protected async Task ExecuteBeneficiarySelectedCommand(object id)
        {
            // The id goes into the route's query string as given.
            await Shell.Current.GoToAsync($"BeneficiaryProfilePage?id={id}");
        }
    }
}
