/*
 * Lets the user switch card peek on or off and saves the choice in preferences under
 * IsCardPeekEnabled. It refuses to enable the feature until a default card is stored.
 */
using VelveRia.ViewModels;
using System;
using Xamarin.Essentials;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class CardPeekSettingsPage : ContentPage
    {
        public CardPeekSettingsPage()
        {
            InitializeComponent();
            chkCardPeek.IsChecked = Preferences.Get("IsCardPeekEnabled", false);
        }

        #region Control Event
        private void chkCardPeek_Tapped(object sender, EventArgs e)
        {
            chkCardPeek.IsChecked = !chkCardPeek.IsChecked;
        }

        private void chkCardPeek_CheckChanged(object sender, CheckedChangedEventArgs e)
        {
            if (chkCardPeek.IsChecked)
            {
                if (String.IsNullOrEmpty(Preferences.Get("DefaultCard", String.Empty)))
                {
                    // DisplayAlert is not awaited, so the box is reverted without waiting for the
                    // user to dismiss the message.
                    DisplayAlert(String.Empty, "Please first set your default card before enabling this feature.", "Ok");
                    // Reverting the box keeps the feature off, and returning here leaves the
                    // stored flag unchanged.
                    chkCardPeek.IsChecked = false;
                    return;
                }
            }
            // Saves the box's current state rather than e.Value, so the stored flag matches what
            // the box shows after the default-card check.
            Preferences.Set("IsCardPeekEnabled", chkCardPeek.IsChecked);
        }
        #endregion
    }
}
