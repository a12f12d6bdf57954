/*
 * Drives a beneficiary search list. On first appearance it loads the first page with an empty
 * query, then requests the next page whenever the last loaded item scrolls into view and more
 * pages exist. Typing in the search box is debounced before a new first page is loaded, and
 * selecting an entry navigates to its profile.
 */
using VelveRia.ViewModels;
using System;
using System.Threading.Tasks;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]

    public partial class iOSBeneficiarySearchPage : ContentPage
    {
        private BeneficiarySearchPageViewModel _viewModel;
        /// <summary>
        /// Counts debounce timers still pending, so only the timer started by the latest keystroke
        /// runs a search.
        /// </summary>
        private int refreshTimers = 0;

        public Command BeneficiarySelectedCommand { get; }
        protected int appearances = 0;
        public iOSBeneficiarySearchPage()
        {
            InitializeComponent();
          
            BeneficiarySelectedCommand = new Command(async id => await ExecuteBeneficiarySelectedCommand(id));
            BindingContext = _viewModel = new BeneficiarySearchPageViewModel();
          

          
        }

        protected override void OnAppearing()
        {
            base.OnAppearing();
            appearances = appearances + 1;
         
            // Loading only on the first appearance keeps the current list and query when the page
            // reappears.
            if (appearances == 1)
            {
                _viewModel.FirstPage(string.Empty);
            }
         
            // This handler is added on the first appearance only, so each last-item appearance
            // runs NextPage once.
            if (appearances == 1)
            BeneficiarySearchListView.ItemAppearing += (sender, e) =>
            {
                if (_viewModel.BeneficiarySearchListViewItems.Count > 0 && e.Item == _viewModel.BeneficiarySearchListViewItems[_viewModel.BeneficiarySearchListViewItems.Count - 1])
                {
                    if ((_viewModel.preventScrollUpdate == false) && (_viewModel.HasNextPage == true))
                    {
                        _viewModel.NextPage(BeneficiarySearchListView);
                    }
                }
            };
        }
        protected async Task ExecuteBeneficiarySelectedCommand(object id)
        {
            // The id is passed to the profile route as a query parameter.
            await Shell.Current.GoToAsync($"BeneficiaryProfilePage?id={id}");
        }
        void txtSearch_TextChanged(object sender, TextChangedEventArgs e)
        {
            refreshTimers = refreshTimers + 1;
            // Typing three characters within 600 ms starts three timers, so the counter falls 3,
            // 2, 1, 0 and only the last timer searches.
            Device.StartTimer(TimeSpan.FromMilliseconds(600), () =>
            {
                refreshTimers = refreshTimers - 1;
                if (refreshTimers == 0)
                {
                    // A query of one or two characters is ignored, while clearing the box reloads
                    // the unfiltered list.
                    if (txtSearch.Text.Length > 2 || txtSearch.Text.Length == 0)
                    {
                        _viewModel.FirstPage(txtSearch.Text);
                    }
                }
                // Returning false makes each timer fire only once.
                return false;
            });
        }
      

    }


}
