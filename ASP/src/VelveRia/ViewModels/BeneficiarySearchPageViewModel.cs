/*
 * Runs a paged beneficiary search. FirstPage stores the query, resets to page 0 and empties the
 * list, and NextPage advances the page number. Both then call LoadPage, which appends the results
 * for the stored query, the current page and the category at SelectedColumnIndex. HasNextPage and
 * preventScrollUpdate are set by each load so that scrolling can decide whether to ask for more. A
 * tab press changes the category and restarts from the first page with the same query.
 */
using System.Collections.ObjectModel;
using System.Linq;
using System.Threading.Tasks;
using System.Windows.Input;
using VelveRia.Data;
using Xamarin.Forms;

namespace VelveRia.ViewModels
{
    /// <summary>
    /// The beneficiary search: a name query within a category tab (all, VelveRia, MyVillage,
    /// MyPlanet), loaded a page of PageSize results at a time.
    /// </summary>
    public class BeneficiarySearchPageViewModel : BaseViewModel
    {
        const int PageSize = 20;
        /// <summary>
        /// Indexed by SelectedColumnIndex: tab "1" maps to index 0 and its null category, and tab
        /// "4" maps to "MyPlanet".
        /// </summary>
        static readonly string[] Categories = { null, "VelveRia", "MyVillage", "MyPlanet" };

        string query;
        int page;

        /// <summary>
        /// True while a page loads, so that scrolling to the end does not ask for the next one.
        /// </summary>
        public bool preventScrollUpdate;

        public ObservableCollection<BeneficiaryItem> BeneficiarySearchListViewItems { get; } = new ObservableCollection<BeneficiaryItem>();

        public int SelectedColumnIndex { get; set; }

        public bool HasNextPage { get; set; }

        /// <summary>
        /// Each read of this property builds a new Command.
        /// </summary>
        public ICommand TabButtonPressed => new Command(tab => OnTabPressed(tab));

        void OnTabPressed(object tab)
        {
            // Only the strings "1" to "4" are accepted, so "3" selects index 2, MyVillage. A
            // non-string parameter becomes null through the as cast and is ignored.
            if (int.TryParse(tab as string, out int index) && index >= 1 && index <= Categories.Length)
            {
                SelectedColumnIndex = index - 1;
                OnPropertyChanged(nameof(SelectedColumnIndex));
                // The returned Task is not awaited, so the handler returns before the load ends.
                FirstPage(query);
            }
        }

        public Task FirstPage(string query)
        {
            this.query = query;
            page = 0;
            BeneficiarySearchListViewItems.Clear();
            return LoadPage();
        }

        public Task NextPage(ListView listView)
        {
            // The page moves forward before loading, and it is not rolled back if the load throws.
            page++;
            return LoadPage();
        }

        async Task LoadPage()
        {
            preventScrollUpdate = true;
            IsBusy = true;
            try
            {
                var filter = new BeneficiarySearchFilter
                {
                    name = query ?? string.Empty,
                    page = page.ToString(),
                    count = PageSize.ToString()
                };
                // The category goes in the filter's nested filter object, not beside name, page
                // and count.
                filter.filter.category = Categories[SelectedColumnIndex];

                var results = (await new BeneficiaryDataSource().GetSearchResultsAsync(filter)).ToList();
                foreach (var b in results)
                {
                    int.TryParse(b.supporters, out int supporters);
                    BeneficiarySearchListViewItems.Add(new BeneficiaryItem
                    {
                        BeneficiaryID = b.beneficiary_id,
                        Name = b.name,
                        BeneficiaryType = b.beneficiary_type,
                        Supporters = supporters,
                        Region = b.region,
                        Description = b.description ?? string.Empty
                    });
                }
                // Exactly 20 results means more may follow. A last page of exactly 20 costs one
                // more request, which returns fewer results, possibly none, and sets this false.
                HasNextPage = results.Count == PageSize;
            }
            finally
            {
                // The finally block resets both flags even when the fetch throws, so scrolling can
                // ask again.
                IsBusy = false;
                preventScrollUpdate = false;
            }
        }
    }

    /// <summary>
    /// The search box of BeneficiarySearchPage; the page runs the search from its Query.
    /// </summary>
    public class BeneficiarySearchHandler : SearchHandler
    {
    }
}
