/*
 * Finds the "cellno" channel among the supporter's channels and ties the switch to its marketing
 * flag. The switch is enabled only once that channel is found. Each toggle sends that one channel
 * back, and a null reply restores both the flag and the switch.
 */
using System.Linq;
using VelveRia.Data;
using VelveRia.Models;
using Xamarin.Forms;

namespace VelveRia.Views
{
    /// <summary>
    /// The SMS marketing switch: the "cellno" channel's marketing flag, as EmailSettingsViewModel
    /// keeps the e-mail one; loaded on appearing, saved on each toggle.
    /// </summary>
    public partial class SMSSettingsPage : ContentPage
    {
        JSONChannel channel;
        bool loading;

        public SMSSettingsPage()
        {
            InitializeComponent();
        }

        protected override async void OnAppearing()
        {
            base.OnAppearing();
            var channels = await new SupporterDataSource().GetChannelsAsync();
            // With several cellno channels, the last one is used. A null list or no match leaves
            // channel null and the switch as the page set it.
            channel = channels?.channels.LastOrDefault(c => c.type == "cellno");
            if (channel != null)
            {
                SetSwitch(channel.marketing == "1");
                swSms.IsEnabled = true;
            }
        }

        async void swSms_Toggled(object sender, ToggledEventArgs e)
        {
            // Toggles made by SetSwitch, or made before a channel is found, are not saved.
            if (loading || channel == null)
                return;

            channel.marketing = e.Value ? "1" : "0";
            var channels = new JSONChannelList();
            channels.channels.Add(channel);
            if (await new SupporterDataSource().SetChannelsAsync(channels) == null)
            {
                channel.marketing = e.Value ? "0" : "1";
                SetSwitch(!e.Value);
            }
        }

        void SetSwitch(bool value)
        {
            // Wraps a switch change made in code, so the Toggled handler it raises returns at
            // once.
            loading = true;
            swSms.IsToggled = value;
            loading = false;
        }
    }
}
