/*
 * Loads the supporter's beneficiaries and the suggested ones into two bound collections in one
 * refresh, then picks the featured suggestion. ExecuteRefreshPageCommand asks a new
 * BeneficiaryDataSource for the supported list and then the suggested list, and refills each
 * collection in place, so the page's bindings keep the same collection objects. ToItem turns one
 * suggested profile into a BeneficiaryItem, and HomePageViewModel also uses it for its featured
 * strip.
 */
using System.Collections.ObjectModel;
using System.Linq;
using System.Threading.Tasks;
using VelveRia.Data;
using Xamarin.Forms;

namespace VelveRia.ViewModels
{
    /// <summary>
    /// BeneficiariesPage: the supporter's beneficiaries, the suggested ones, and the featured one
    /// among the suggestions.
    /// </summary>
    public class BeneficiaryPageViewModel : BaseViewModel
    {
        BeneficiaryItem _FeaturedBeneficiary;
        /// <summary>
        /// Cleared in the finally block, so a load that throws does not block later refreshes.
        /// </summary>
        bool isLoading;

        public ObservableCollection<BeneficiaryItem> SupportedBeneficiaries { get; } = new ObservableCollection<BeneficiaryItem>();

        public ObservableCollection<BeneficiaryItem> SuggestedBeneficiaries { get; } = new ObservableCollection<BeneficiaryItem>();

        public BeneficiaryItem FeaturedBeneficiary
        {
            get => _FeaturedBeneficiary;
            set => SetProperty(ref _FeaturedBeneficiary, value);
        }

        public Command RefreshPageCommand { get; }

        public Command BeneficiarySelectedCommand { get; }

        public BeneficiaryPageViewModel()
        {
            RefreshPageCommand = new Command(async () => await ExecuteRefreshPageCommand(forceRefresh: true));
            // The command parameter goes unescaped into the route's id query parameter.
            BeneficiarySelectedCommand = new Command(async id => await Shell.Current.GoToAsync($"BeneficiaryProfilePage?id={id}"));
        }

        public async Task ExecuteRefreshPageCommand(bool forceRefresh)
        {
            // Setting IsBusy makes the page's RefreshView run RefreshPageCommand: the load already
            // running is the one it asks for.
            if (isLoading)
                return;
            isLoading = true;
            IsBusy = true;
            try
            {
                var dataStore = new BeneficiaryDataSource();

                // Supported entries get IsSupporting true directly and no supporter count, region
                // or description, unlike the suggested ones built by ToItem.
                var supported = (await dataStore.GetSupportedAsync(forceRefresh)).ToList();
                SupportedBeneficiaries.Clear();
                foreach (var b in supported)
                {
                    SupportedBeneficiaries.Add(new BeneficiaryItem
                    {
                        BeneficiaryID = b.beneficiary_id,
                        Name = b.name,
                        BeneficiaryType = b.beneficiary_type,
                        IsSupporting = true
                    });
                }

                var suggested = (await dataStore.GetSuggestedAsync(forceRefresh)).ToList();
                // Each list is cleared only after its own fetch returns, so if the suggested fetch
                // throws, the supported list already shows new data while the suggested list keeps
                // its old items.
                SuggestedBeneficiaries.Clear();
                foreach (var b in suggested)
                {
                    SuggestedBeneficiaries.Add(ToItem(b, dataStore));
                }

                // Only the first suggestion whose is_featured is the string "1" is featured, and
                // with none FeaturedBeneficiary becomes null. It is built again by ToItem, so it
                // is a separate object from its entry in SuggestedBeneficiaries.
                var featured = suggested.FirstOrDefault(b => b.is_featured == "1");
                FeaturedBeneficiary = featured == null ? null : ToItem(featured, dataStore);
            }
            finally
            {
                IsBusy = false;
                isLoading = false;
            }
        }

        /// <summary>
        /// IsSupporting is asked of the given data store for each beneficiary id.
        /// </summary>
        internal static BeneficiaryItem ToItem(JSONBeneficiaryProfileProperties b, BeneficiaryDataSource dataStore)
        {
            // A supporters string that does not parse (null, empty or "12k") leaves the count at
            // 0, while "12" gives 12.
            int.TryParse(b.supporters, out int supporters);
            return new BeneficiaryItem
            {
                BeneficiaryID = b.beneficiary_id,
                Name = b.name,
                BeneficiaryType = b.beneficiary_type,
                Supporters = supporters,
                Region = b.region,
                Description = b.description ?? string.Empty,
                IsSupporting = dataStore.IsSupporting(b.beneficiary_id)
            };
        }
    }
}
