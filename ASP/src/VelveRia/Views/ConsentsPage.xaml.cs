/*
 * Loads the contact channels, binds them to the page, and sets each row's switch from its channel.
 * A switch is toggled when consent is "1" and disabled when mandatory is "1". A user toggle sends
 * only that channel to SetChannelsAsync. The loading flag keeps switch changes made in code from
 * being saved as toggles.
 */
using VelveRia.Data;
using VelveRia.Models;
using Xamarin.Forms;

namespace VelveRia.Views
{
    /// <summary>
    /// Each contact channel with its consent: a channel that is not mandatory can be switched, and
    /// the change is saved at once.
    /// </summary>
    public partial class ConsentsPage : ContentPage
    {
        bool loading;

        public ConsentsPage()
        {
            InitializeComponent();
        }

        protected override async void OnAppearing()
        {
            base.OnAppearing();
            var channels = await new SupporterDataSource().GetChannelsAsync();
            // A null list leaves the page as it was.
            if (channels == null)
                return;

            // Set before the binding context changes, so Toggled events raised while the rows fill
            // and the switches are set are ignored.
            loading = true;
            BindingContext = channels;
            foreach (View row in stkChannels.Children)
            {
                var channel = (JSONChannel)row.BindingContext;
                // Each row must be a StackLayout bound to a JSONChannel, with its Switch as the
                // second child, or the casts throw.
                var swConsent = (Switch)((StackLayout)row).Children[1];
                swConsent.IsToggled = channel.consent == "1";
                swConsent.IsEnabled = channel.mandatory != "1";
            }
            loading = false;
        }

        async void swConsent_Toggled(object sender, ToggledEventArgs e)
        {
            if (loading)
                return;

            var channel = (JSONChannel)((Switch)sender).BindingContext;
            channel.consent = e.Value ? "1" : "0";
            var changed = new JSONChannelList();
            changed.channels.Add(channel);
            if (await new SupporterDataSource().SetChannelsAsync(changed) == null)
            {
                // A null reply restores both the channel value and the switch, and loading is
                // raised so the revert is not sent again.
                channel.consent = e.Value ? "0" : "1";
                loading = true;
                ((Switch)sender).IsToggled = !e.Value;
                loading = false;
            }
        }
    }
}
