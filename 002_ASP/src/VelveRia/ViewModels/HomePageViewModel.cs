/*
 * Fills the home timeline from a new TimelineDasource on each refresh, replacing the whole list.
 * Each item is wrapped as a BeneficiaryPostTimelineItem when IsBeneficiaryPost is set and as a
 * NewsArticleTimelineItem otherwise, so the list can pick a template per type. IsBusy is set
 * during the load and cleared even if the load throws.
 */
using System.Collections.ObjectModel;
using System.Threading.Tasks;
using VelveRia.Services;
using Xamarin.Forms;

namespace VelveRia.ViewModels
{
    /// <summary>
    /// The timeline of HomePage: news articles and beneficiary posts, each wrapped in the type that
    /// picks its template.
    /// </summary>
    public class HomePageViewModel : BaseViewModel
    {
        public ObservableCollection<TimelineItem> NewsListItems { get; } = new ObservableCollection<TimelineItem>();

        public Command RefreshNewsListItemsCommand { get; }

        public Command BeneficiarySelectedCommand { get; }

        public HomePageViewModel()
        {
            RefreshNewsListItemsCommand = new Command(async () => await ExecuteRefreshNewsListItemsCommand(forceRefresh: true));
            // The command parameter goes into the route as the profile page's id query parameter.
            BeneficiarySelectedCommand = new Command(async id => await Shell.Current.GoToAsync($"BeneficiaryProfilePage?id={id}"));
        }

        public async Task ExecuteRefreshNewsListItemsCommand(bool forceRefresh)
        {
            IsBusy = true;
            try
            {
                var items = await new TimelineDasource().GetItemsAsync(forceRefresh);

                // The list is cleared only after the load returns, so a failed load leaves the
                // previous items in place.
                NewsListItems.Clear();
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
