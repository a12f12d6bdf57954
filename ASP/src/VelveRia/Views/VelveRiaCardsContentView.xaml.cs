/*
 * Shows a list of cards bound to a CardsPageViewModel, whose list is refreshed on a background
 * task at construction and whenever OnAppearing is called. Tapping a card sends four of its fields
 * as JSON in the query string when navigating to CardPage. The add button keeps prompting for a
 * numeric card number until the user cancels or enters one that matches the expected pattern. A
 * matching number is sent to the supporter data source, and the list is refreshed with true only
 * when that call returns a result.
 */
using VelveRia.Models;
using VelveRia.ViewModels;
using Newtonsoft.Json;
using System;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class VelveRiaCardsContentView : ContentView
    {
        /// <summary>
        /// This is the same instance as the BindingContext, so refreshes run through it update what
        /// the view shows.
        /// </summary>
        private CardsPageViewModel _viewModel;

        public VelveRiaCardsContentView()
        {
            InitializeComponent();

            BindingContext = _viewModel = new CardsPageViewModel();

            // The refresh is not awaited, so the constructor returns before the list has loaded.
            OnAppearing();
        }

        public void OnAppearing()
        {
            // refresh the card list
            Task.Run(async () =>
            {
                await _viewModel.ExecuteRefreshCardListCommand(false);
            });
        }

        private async void CardListView_ItemTapped(object sender, ItemTappedEventArgs e)
        {
            if (e.Item != null)
            {
                Card c = (Card)e.Item;

                string jsonCard = JsonConvert.SerializeObject(new JSONCardPreference { AccountId=c.AccountId, CardNumber=c.CardNumber, CardType=c.CardType, ImageName=c.ImageName });

                // EscapeDataString keeps the JSON's braces, quotes and ampersands from breaking
                // the query string.
                await Shell.Current.GoToAsync($"CardPage?c={Uri.EscapeDataString(jsonCard)}");
            }
        }

        private async void btnAddVelveRiaCard_Clicked(object sender, EventArgs e)
        {
            bool done = false;
            string label = "Card Number";
            string initialValue = string.Empty;
            while (!done)
            {
                string cardNumber = await Application.Current.MainPage.DisplayPromptAsync("", label, "OK", "Cancel", "59000...", maxLength: 16, Keyboard.Numeric, initialValue);

                // DisplayPromptAsync returns null when the user cancels, which ends the loop
                // without adding anything.
                if (cardNumber == null)
                {
                    done = true;
                }
                else
                {
                    // After spaces and dashes are removed, the input must be exactly 16 digits
                    // starting with 590001; "5900-01..." with 16 digits total matches.
                    Regex regex = new Regex("^590001[" + @"0-9" + "]{10}$");
                    if (regex.IsMatch(cardNumber.Replace(" ", "").Replace("-", "")))
                    {
                        Data.SupporterDataSource supporterDataSource = new Data.SupporterDataSource();

                        Models.JSONSupporterAccountAddRequestData data = new Models.JSONSupporterAccountAddRequestData();
                        data.swipe_identifier = cardNumber.Replace(" ", "").Replace("-", "");
                        var result = await supporterDataSource.AddAccountAsync(data);

                        if (result != null)
                        {
                            await Task.Run(async () =>
                            {
                                await _viewModel.ExecuteRefreshCardListCommand(true);
                            });
                        }
                        else
                        {
                            await Application.Current.MainPage.DisplayAlert("", "Sorry, we couldnt add that card right now. Please try again in a few minutes. If this problem persists, please call our call center.", "Ok");
                        }

                        // The loop ends after any attempt on a matching number, whether the add
                        // succeeded or not.
                        done = true;
                    }
                    else
                    {
                        // that was not a valid myshool card
                        label = "That is not a valid VelveRia card number.\r\n\r\nCard Number";
                        // The rejected entry is shown again under a warning label so the user can
                        // correct it.
                        initialValue = cardNumber;
                    }
                }
            }
        }

    }
}
