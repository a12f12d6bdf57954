/*
 * Shows the user's linked cards through a view model that starts loading when the view is built,
 * and handles two actions. Tapping a card serializes its account, number, type and image into JSON
 * and passes it, URI-escaped, as the "c" query parameter when navigating to CardPage. Adding a
 * card repeats a numeric prompt until the user cancels or enters a number in the accepted format.
 * A well-formed number is sent as an add-account request, the outcome is shown in an alert, and on
 * success the list is refreshed.
 */
using System;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;
using VelveRia.Data;
using VelveRia.Models;
using VelveRia.ViewModels;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Newtonsoft.Json;

namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class LinkedCardsContentView : ContentView
    {
        private LinkedCardsPageViewModel _viewModel;
        public LinkedCardsContentView()
        {
            InitializeComponent();
            BindingContext = _viewModel = new LinkedCardsPageViewModel();

            // The refresh runs on a background task that is not awaited, so the constructor
            // returns before the card list has loaded.
            OnAppearing();
        }

        public void OnAppearing()
        {
            Task.Run( async () => {
                await _viewModel.ExecuteRefreshCardListCommand(false);
            });
        }

        async void CardListView_ItemTapped(object sender, ItemTappedEventArgs e)
        {
            // Check whether the selected item is null.
            if (e.Item == null)
                return;

            LinkedCardItem card = (LinkedCardItem)e.Item;

            // Only these four fields reach CardPage; the rest of the tapped item is not passed
            // along.
            JSONCardPreference preload = new JSONCardPreference();
            preload.AccountId = card.AccountId;
            preload.CardNumber = card.CardNumber;
            preload.CardType = card.CardType;
            preload.ImageName = card.ImageName;

            string preloadData = JsonConvert.SerializeObject(preload);

            await Shell.Current.GoToAsync(nameof(CardPage) + "?c=" + Uri.EscapeDataString(preloadData));
        }

        async void btnAddLinkedCard_Clicked(object sender, EventArgs e)
        {
            bool done = false;
            // The prompt's default text and label change after a rejected entry, so the next
            // prompt looks different.
            string defaultInsert = string.Empty;
            string label = "Drarario Card Number";
            while (!done)
            {
                // Show input dialog for user to enter card number
                string cardNo = await Xamarin.Forms.Application.Current.MainPage.DisplayPromptAsync("", label, "OK", "Cancel", "600785...", 16, Keyboard.Numeric, defaultInsert);

                // User cancelled the dialog.
                if (cardNo == null)
                {
                    done = true;
                    break;
                }

                // Accepts exactly 16 digits starting with 600785, e.g. "6007851234567890", once
                // spaces and dashes are removed.
                Regex reStore = new Regex(@"^600785[0-9]{10}$");
                if (reStore.IsMatch(cardNo.Replace(" ", "").Replace("-", "")))
                {
                    SupporterDataSource supporterDataSource = new SupporterDataSource();
                    JSONSupporterAccountAddRequestData supporterAccountAddRequestData = new JSONSupporterAccountAddRequestData();
                    supporterAccountAddRequestData.swipe_identifier = cardNo.Replace(" ", "").Replace("-", "");

                    // Attempt to link card
                    JSONAccountItem accountItem = await supporterDataSource.AddAccountAsync(supporterAccountAddRequestData);
                    // Success needs a non-null result with a non-empty account_id; anything else
                    // gets the error alert below.
                    if (accountItem != null && !String.IsNullOrEmpty(accountItem.account_id))
                    {
                        await Xamarin.Forms.Application.Current.MainPage.DisplayAlert("", "A request to link your card has been sent to Drarario. Once your card is linked you will receive a confirmation email. Please check back in 24 hours.", "Ok");
                        await Task.Run(async () => {
                            // Passes true here, whereas the refresh on load passes false.
                            await _viewModel.ExecuteRefreshCardListCommand(true);
                        });
                        done = true;
                        break;
                    }

                    // After a failed request the loop ends rather than prompting again.
                    await Xamarin.Forms.Application.Current.MainPage.DisplayAlert("", "Sorry, we couldnt add that card right now. Please try again in a few minutes. If this problem persists, please call our call center.", "Ok");
                    done = true;
                    break;
                }

                // Show a message that the number was not valid
                label = "Sorry, you can only link Drarario store cards and WRewards cards through the app. To link a credit card please email support@cardlink.example or call our call center on 0800 000 000.\r\n\r\nDrarario Card Number";
                // Prefills the next prompt with the rejected entry so the user can edit it rather
                // than retype it.
                defaultInsert = cardNo;
            }
        }
    }
}
