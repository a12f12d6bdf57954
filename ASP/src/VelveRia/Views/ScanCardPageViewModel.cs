/*
 * Holds the card shown on the scan page and reports whether a default card is saved in device
 * preferences.
 */
using System.Net.Http;
using VelveRia.Models;
using VelveRia.ViewModels;
using Newtonsoft.Json;
using Plugin.Settings;
using Plugin.Settings.Abstractions;
using Xamarin.Essentials;
using Xamarin.Forms;

namespace VelveRia.Views
{
	public class ScanCardPageViewModel : BaseViewModel
	{
		#region Properties
		Card _card;
		public Card Card
		{
			get => _card;
			set
			{
				SetProperty(ref _card, value);
				// IsDefaultCardSet has no backing field, so raising this makes bound views re-read
				// the preference whenever the card changes.
				OnPropertyChanged("IsDefaultCardSet");
			}
		}

		/// <summary>
		/// Reads the preference on each get; a missing or empty "DefaultCard" value gives false.
		/// </summary>
		public bool IsDefaultCardSet => !string.IsNullOrEmpty(Preferences.Get("DefaultCard",string.Empty));
		#endregion

		#region Constructors
		public ScanCardPageViewModel()
		{

		}
		#endregion

	}
}
