/*
 * Exposes a bindable Card, raising change notification through SetProperty, and reports whether a
 * default card has been saved in preferences.
 */
using System;
using VelveRia.Models;
using VelveRia.ViewModels;
using Xamarin.Essentials;

namespace VelveRia.Views
{
    public class CardPeekPageViewModel : BaseViewModel
    {
        #region Variables
        private Card _card;
        #endregion
        #region Constructor
        public CardPeekPageViewModel()
        {
            
        }
        #endregion

        #region Properties
        public Card Card { get => _card; set => SetProperty(ref _card, value); }
        /// <summary>
        /// Reads preferences on every get and raises no change notification itself.
        /// </summary>
        public bool IsDefaultCardSet { get => !String.IsNullOrEmpty(Preferences.Get("DefaultCard", String.Empty));  }
        #endregion
    }
}
