/*
 * View model for a beneficiary profile page that gets the beneficiary id from the navigation query
 * parameter "id". The refresh command loads that beneficiary from BeneficiaryDataSource, copies it
 * into a BeneficiaryItem and sets IsReady. Support and UnSupport first count the beneficiaries
 * already supported, then add or remove this one through SupporterDataSource. Both update
 * BeneficiaryProfile in place, so the refresh must have run before either is called.
 */
using VelveRia.Data;
using Plugin.FirebasePushNotification;
using System;
using System.Linq;
using System.Threading.Tasks;
using Xamarin.Forms;

namespace VelveRia.Views
{
    [QueryProperty(nameof(BeneficiaryID), "id")]
    public class BeneficiaryProfilePageViewModel : ViewModels.BaseViewModel
    {
        public Command RefreshBeneficiaryProfileCommand;
        private string _BeneficiaryID;
        public string BeneficiaryID
        {
            get => _BeneficiaryID;
            // Query values arrive percent-encoded, so "a%20b" is stored as "a b"; a null value
            // makes UnescapeDataString throw.
            set => SetProperty(ref _BeneficiaryID, Uri.UnescapeDataString(value));
        }

        private bool _IsReady;
        public bool IsReady
        {
            get => _IsReady;
            set => SetProperty(ref _IsReady, value);
        }

        private BeneficiaryItem _BeneficiaryProfile;
        public BeneficiaryItem BeneficiaryProfile
        {
            get => _BeneficiaryProfile;
            set => SetProperty(ref _BeneficiaryProfile, value);
        }

        public BeneficiaryProfilePageViewModel()
        {
            RefreshBeneficiaryProfileCommand = new Command(async () => await ExecuteRefreshBeneficiaryProfileCommand());
        }

        public async Task ExecuteRefreshBeneficiaryProfileCommand()
        {
            var dataStore = new BeneficiaryDataSource();
            var response = await dataStore.GetItemAsync(_BeneficiaryID);

            // int.Parse throws if supporters is not an integer string; a null description becomes
            // an empty string.
            BeneficiaryProfile = new BeneficiaryItem
            {
                BeneficiaryID = response.beneficiary_id,
                Name = response.name,
                BeneficiaryType = response.beneficiary_type,
                Supporters = int.Parse(response.supporters),
                IsSupporting = dataStore.IsSupporting(response.beneficiary_id),
                Region = response.region,
                Description = response.description ?? string.Empty
            };
            // IsReady is never reset to false, so it only tells whether some load has finished.
            IsReady = true;
        }

        public async Task Support()
        {
            var dataStore = new SupporterDataSource();
            var dataStore2 = new BeneficiaryDataSource();
            var profiles = await dataStore2.GetSupportedAsync(false);
            // This allows at most three supported beneficiaries: with 2 already supported the add
            // goes ahead, with 3 the alert is shown instead.
            if (profiles.Count() < 3)
            {
                var request = new JSONSupporterBeneficiaryAddRequestData();
                request.beneficiary_id = _BeneficiaryID;

                var response = await dataStore.AddBeneficiaryAsync(request);
                // A null response leaves IsSupporting unchanged and shows no message.
                if (response != null)
                {
                    // Only a property of the existing object changes, so SetProperty would not
                    // raise a change and the notification is sent by hand to refresh bindings.
                    BeneficiaryProfile.IsSupporting = true;
                    OnPropertyChanged(nameof(BeneficiaryProfile));
                }
            }
            else
            {
                await Application.Current.MainPage.DisplayAlert(string.Empty, "You can only support up to 3 beneficiaries. You will need to stop supporting another beneficiary before supporting this one.", "Ok");
            }
        }

        public async Task UnSupport()
        {
            var dataStore2 = new BeneficiaryDataSource();
            var profiles = await dataStore2.GetSupportedAsync(false);
            // At least one beneficiary must stay supported: with 2 supported the removal goes
            // ahead, with 1 the alert is shown.
            if (profiles.Count() > 1)
            {
                var dataStore = new SupporterDataSource();
                var request = new JSONSupporterBeneficiaryRemoveRequestData();
                request.beneficiary_id = _BeneficiaryID;

                var response = await dataStore.RemoveBeneficiaryAsync(request);
                if (response != null)
                {
                    // The notification is raised by hand for the same reason as in Support.
                    BeneficiaryProfile.IsSupporting = false;
                    OnPropertyChanged(nameof(BeneficiaryProfile));
                }
            }
            else
            {
                await Application.Current.MainPage.DisplayAlert(string.Empty, "You must support at least 1 beneficiary. If you want to change your only beneficiary, first support your new one before you stop supporting this one.", "Ok");
            }
        }
    }
}
