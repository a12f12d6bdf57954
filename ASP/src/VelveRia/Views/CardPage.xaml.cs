/*
 * Shows one saved card and lets the user make it the default card or remove it from the profile.
 * Each time the page appears it refreshes its view model with preventAlerts set, so switch toggles
 * during that load do not prompt. Leaving the page with the switch on stores the card as JSON
 * under the "DefaultCard" preference. Removal sends the account id and the digits-only card number
 * to the server, clears the stored default if it is this card, invalidates the account cache and
 * navigates back.
 */
using System;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

using VelveRia.ViewModels;
using VelveRia.Models;
using VelveRia.Data;

using Xamarin.Essentials;
using Newtonsoft.Json;

namespace VelveRia.Views
{
	[XamlCompilation(XamlCompilationOptions.Compile)]
	public partial class CardPage : ContentPage
	{
		CardPageViewModel _viewModel;
		bool preventAlerts = false;

		public CardPage ()
		{
			InitializeComponent ();
			BindingContext = _viewModel = new CardPageViewModel();
		}

		protected override void OnAppearing()
		{
			base.OnAppearing();
			// Raised so that any Toggled event fired while the view model reloads skips the Quick
			// Scan prompt.
			this.preventAlerts = true;
			_viewModel.RefreshViewModel();
			this.preventAlerts = false;
		}

		protected override void OnDisappearing()
		{
			base.OnDisappearing();
			if (swDefaultCard.IsToggled) {
				Card c = _viewModel.Card;
				JSONCardPreference defaultCard = new JSONCardPreference
				{
					AccountId = c.AccountId,
					CardNumber = c.CardNumber,
					CardType = c.CardType,
					ImageName = c.ImageName
				};
				// The default is written only on leaving, so the stored value reflects the
				// switch's final state.
				Xamarin.Essentials.Preferences.Set("DefaultCard", JsonConvert.SerializeObject(defaultCard));
			}
		}

		private async void swDefaultCard_Toggled(object sender, ToggledEventArgs e)
		{
			// A switch turned off clears the stored default at once; turned on while the page
			// loads, it neither prompts nor clears.
			if (e.Value && !this.preventAlerts)
			{
				if (!Xamarin.Essentials.Preferences.Get("IsCardPeekEnabled", false))
				{
					if (await Xamarin.Forms.Application.Current.MainPage.DisplayAlert(String.Empty, "Would you like to enable Quick Scan?\r\n\r\nWith Quick Scan you can scan your card without needing to fully launch the app. Great for when you're checking out in a hurry.", "Yes", "No"))
                    {
                        Xamarin.Essentials.Preferences.Set("IsCardPeekEnabled", true);
                    }
                }
			} else if (!e.Value)
			{
				Xamarin.Essentials.Preferences.Set("DefaultCard", string.Empty);
			}
		}

		private async void btnRemoveCard_Clicked(object sender, EventArgs e)
		{
			bool confirmation = await Application.Current.MainPage.DisplayAlert("", "Are you sure you want to remove this card from your profile?", "Yes", "No");
			if (confirmation)
			{

				string fullCardNumber = _viewModel.Card.CardNumber;

				SupporterDataSource dataSource = new SupporterDataSource();
				JSONSupporterAccountRemoveRequestData data = new JSONSupporterAccountRemoveRequestData();
				// Spaces and dashes are stripped, so "1234 5678-90" is sent as "1234567890".
				data.swipe_identifier = fullCardNumber.Replace(" ", "").Replace("-", "") ;
				data.account_id = _viewModel.Card.AccountId;

				bool result = await dataSource.RemoveAccountAsync(data);
				if (result)
				{
					// An empty stored value deserializes to null, so the null check also covers
					// having no default.
					JSONCardPreference jsonCardPreference = JsonConvert.DeserializeObject<JSONCardPreference>(Xamarin.Essentials.Preferences.Get("DefaultCard", string.Empty));
					if (jsonCardPreference != null)
					{
						// Both numbers are stripped the same way, so formatting differences in the
						// stored card still match.
						if (jsonCardPreference.CardNumber.Replace(" ", "").Replace("-", "") == data.swipe_identifier)
						{
							Xamarin.Essentials.Preferences.Set("DefaultCard", string.Empty);
						}
					}
					AccountItemDatasource.InvalidateCache();
					// Detaching first stops the switch reset from clearing a default that belongs
					// to another card, and the reset keeps OnDisappearing from saving the removed
					// card again.
					swDefaultCard.Toggled -= swDefaultCard_Toggled;
					swDefaultCard.IsToggled = false;
					await Shell.Current.GoToAsync("..");
				} else
				{
					await Application.Current.MainPage.DisplayAlert("", "Sorry, we couldn't remove that card right now. Please try again in a few minutes. If this problem persists, please call our call center.","Ok");
				}

			}
		}
	}
}
