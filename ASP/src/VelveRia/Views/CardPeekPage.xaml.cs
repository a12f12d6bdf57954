/*
 * Shows the saved default card before sign-in, then hands the app over to shell-based navigation
 * when the user taps sign in.
 */
using System;
using VelveRia.Data;
using VelveRia.Models;
using VelveRia.ViewModels;
using Newtonsoft.Json;
using Plugin.FirebasePushNotification;
using Xamarin.Essentials;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class CardPeekPage : ContentPage
    {
        private CardPeekPageViewModel _viewModel;

        public CardPeekPage()
        {
            InitializeComponent();

            BindingContext = _viewModel = new CardPeekPageViewModel();

            // Any failure reading or parsing the preference, including when none is stored, is
            // ignored and leaves Card as the view model set it.
            try {
                var defaultCard = JsonConvert.DeserializeObject<JSONCardPreference> (Xamarin.Essentials.Preferences.Get ("DefaultCard", string.Empty));

                _viewModel.Card = new Card
                {
                    CardNumber = defaultCard.CardNumber,
                    CardType = defaultCard.CardType,
                    ImageName = defaultCard.ImageName
                };
            } catch (Exception) {
            }
        }

        void btnSignIn_Clicked(System.Object sender, System.EventArgs e)
        {
            Application.Current.MainPage = new AppShell();
            // This runs after MainPage is replaced, so Shell.Current is the new AppShell.
            Shell.Current.GoToAsync("//StartupPage");
        }
    }
}
