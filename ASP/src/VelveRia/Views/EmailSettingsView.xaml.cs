/*
 * Keeps an email marketing opt-in flag in step with a server-side channel list. Refresh fetches
 * the channels, and ParseResponse finds the "email_address" entry, keeps it, and copies its
 * marketing value into IsChecked. The IsChecked setter writes changes back into that stored
 * channel, and Submit sends only that channel.
 */
using VelveRia.Data;
using VelveRia.Models;
using VelveRia.ViewModels;
using System;
using System.Threading.Tasks;

namespace VelveRia.Views
{
    public class EmailSettingsViewModel : BaseViewModel
    {
        private bool isChecked;
        private JSONChannel innerChannel;
        public EmailSettingsViewModel()
        {
            IsLoading = true;
        }

        public bool IsLoading { get; set; }
        public bool IsChecked
        {
            get => isChecked;
            set
            {
                // Until a parse has stored a channel, setting the flag changes only the local
                // value.
                if (innerChannel != null)
                {
                    innerChannel.marketing = value ? "1" : "0";
                }
                SetProperty(ref isChecked, value);
            }
        }

        public async Task Refresh()
        {
            SupporterDataSource supporterDataSource = new SupporterDataSource();
            JSONChannelList response = await supporterDataSource.GetChannelsAsync();
            if (response != null)
            {
                ParseResponse(response, "email_address");
                // A null reply leaves IsLoading true.
                IsLoading = false;
            }
        }

        public async Task Submit()
        {
            SupporterDataSource supporterDataSource = new SupporterDataSource();
            JSONChannelList channels = new JSONChannelList();
            channels.channels.Add(innerChannel);
            JSONChannelList response = await supporterDataSource.SetChannelsAsync(channels);
            if (response != null)
            {
                ParseResponse(response, "email_address");
            }
            else
            {
                // On a null reply the flag is flipped back, and the setter also restores the
                // channel's marketing string.
                IsChecked = !IsChecked;
                return;
            }
        }

        private void ParseResponse(JSONChannelList response, string type)
        {
            if (response != null)
            {
                foreach (JSONChannel item in response.channels)
                {
                    if (item.type == type)
                    {
                        // If several channels match, the last one is kept.
                        innerChannel = item;
                        IsChecked = item.marketing == "1" ? true : false;
                    }
                }
            }
        }
    }
}
