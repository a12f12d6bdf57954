/*
 * Shows the card saved under the "DefaultCard" preference, which is re-read from JSON into the
 * view model's Card each time the page appears. A back press goes to the HomePage route, and a
 * button opens ManageCardsPage. Returning from there triggers OnAppearing again, so a newly chosen
 * default card is shown.
 */
using VelveRia.Models;
using Newtonsoft.Json;
using Plugin.FirebasePushNotification;
using System;
using Xamarin.Essentials;
using Xamarin.Forms;


namespace VelveRia.Views
{
    public partial class ScanCardPage : ContentPage
    {
        public ScanCardPageViewModel _viewModel;

        public ScanCardPage()
        {
            InitializeComponent();
            // The instance is kept in _viewModel so OnAppearing can replace Card on the same
            // object the page is bound to.
            BindingContext = _viewModel = new ScanCardPageViewModel();
        }
        protected override void OnAppearing()
        {
            base.OnAppearing();

            try
            {
                // A missing or empty preference gives a blank Card, clearing any card shown
                // earlier.
                if (string.IsNullOrEmpty(Preferences.Get("DefaultCard", string.Empty)))
                {
                    _viewModel.Card = new Card();
                }
                else
                {
                    JSONCardPreference cardPreference = JsonConvert.DeserializeObject<JSONCardPreference>(Preferences.Get("DefaultCard", string.Empty));
                    _viewModel.Card = new Card
                    {
                        CardNumber = cardPreference.CardNumber,
                        CardType = cardPreference.CardType,
                        ImageName = cardPreference.ImageName

                    };
                }
            } 
            catch(Exception ex) {

            }
            
        }
        protected override bool OnBackButtonPressed()
        {
           
            base.OnBackButtonPressed();
            // The "//" prefix makes this an absolute route to HomePage, and returning true stops
            // the default back navigation.
            Shell.Current.GoToAsync("//HomePage");
            return true;
        }

        private void btnSetDefaultCard_Clicked(object sender, System.EventArgs e)
        {
            // This is a relative route, so ManageCardsPage is pushed above this page.
            Shell.Current.GoToAsync("ManageCardsPage");
        }

        private void SettingsToolbarItem_Clicked(object sender, System.EventArgs e)
        {

        }
    }
}
