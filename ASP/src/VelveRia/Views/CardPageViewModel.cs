/*
 * Holds the card shown by CardPage. Shell passes the card as URL-escaped JSON in query parameter
 * "c", which lands in JSONObject. RefreshViewModel must run after that to build Card and set
 * IsDefaultCard from the "DefaultCard" preference.
 */
using System;
using System.Net.Http;

using VelveRia.Data;
using VelveRia.Models;
using VelveRia.ViewModels;

using Xamarin.Forms;
using Newtonsoft.Json;
using Xamarin.Essentials;

namespace VelveRia.Views
{
    [QueryProperty(nameof(JSONObject), "c")]
    public class CardPageViewModel : BaseViewModel
    {
        private string _JSONObject;
        private Card _card;
		private bool _IsDefaultCard;

        public CardPageViewModel()
        {
			
		}

		public string JSONObject
        {
            get => _JSONObject;
            set
            {
                // Shell delivers the value escaped, so it is decoded before JSON parsing.
                _JSONObject = System.Uri.UnescapeDataString(value);
            }
        }

        public void RefreshViewModel()
        {
			JSONCardPreference jsonCardData = JsonConvert.DeserializeObject<JSONCardPreference>(_JSONObject);

			Card = new Card()
			{
				AccountId = jsonCardData.AccountId,
				CardNumber = jsonCardData.CardNumber,
				ImageName = jsonCardData.ImageName,
				CardType = jsonCardData.CardType
			};

			
			if (Card != null)
			{
				JSONCardPreference jsonDefaultCardData = JsonConvert.DeserializeObject<JSONCardPreference>(Preferences.Get("DefaultCard", string.Empty));
				if (jsonDefaultCardData != null)
				{
					// The comparison is exact, so "1234 5678" and "12345678" are treated as
					// different cards.
					IsDefaultCard = Card.CardNumber.Equals(jsonDefaultCardData.CardNumber);
				} else
				{
					IsDefaultCard = false;
				}
			} else
			{
				IsDefaultCard = false;
			}
		}

        public Card Card
        {
            get => _card;
            set => SetProperty(ref _card, value);
        }

		public bool IsDefaultCard
		{
			get => _IsDefaultCard;
			set => SetProperty(ref _IsDefaultCard, value);
		}
    }
}
