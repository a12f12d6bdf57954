using System.Collections.ObjectModel;
using System.Linq;
using System.Threading.Tasks;
using VelveRia.Data;
using VelveRia.Services;
using Xamarin.Forms;

namespace VelveRia.ViewModels
{
    /// <summary>
    /// The timeline of HomePage: the featured beneficiaries' strip, news articles and beneficiary
    /// posts, each wrapped in the type that picks its template.
    /// </summary>
    public class HomePageViewModel : BaseViewModel
    {
        public ObservableCollection<TimelineItem> NewsListItems { get; } = new ObservableCollection<TimelineItem>();

        public Command RefreshNewsListItemsCommand { get; }

        public Command BeneficiarySelectedCommand { get; }

        public HomePageViewModel()
        {
            RefreshNewsListItemsCommand = new Command(async () => await ExecuteRefreshNewsListItemsCommand(forceRefresh: true));
            BeneficiarySelectedCommand = new Command(async id => await Shell.Current.GoToAsync($"BeneficiaryProfilePage?id={id}"));
        }

        public async Task ExecuteRefreshNewsListItemsCommand(bool forceRefresh)
        {
            IsBusy = true;
            try
            {
                // The featured beneficiaries' strip, found among the suggested ones as the beneficiaries
                // tab finds its featured beneficiary; asked for alongside the timeline, with the same token.
                var dataStore = new BeneficiaryDataSource();
                var suggested = dataStore.GetSuggestedAsync(forceRefresh);
                var items = await new TimelineDasource().GetItemsAsync(forceRefresh);
                var strip = new BeneficiaryStripTimelineItem();
                foreach (var b in (await suggested).Where(b => b.is_featured == "1").ToList())
                    strip.Beneficiaries.Add(BeneficiaryPageViewModel.ToItem(b, dataStore));

                NewsListItems.Clear();
                if (strip.Beneficiaries.Count > 0)
                    NewsListItems.Add(strip);
                foreach (var item in items)
                {
                    if (item.IsBeneficiaryPost)
                        NewsListItems.Add(BeneficiaryPostTimelineItem.FromTimelineItem(item));
                    else
                        NewsListItems.Add(NewsArticleTimelineItem.FromTimelineItem(item));
                }
            }
            finally
            {
                IsBusy = false;
            }
        }
    }
}
