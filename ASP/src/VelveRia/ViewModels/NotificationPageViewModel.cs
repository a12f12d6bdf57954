/*
 * Loads the supporter's notifications into a bound collection, flattening each item's properties
 * into a NotificationItem. HasItems is computed from the collection and raises nothing by itself.
 * The refresh raises it in its finally block, which also runs when the fetch throws.
 */
using System.Collections.ObjectModel;
using System.Threading.Tasks;
using VelveRia.Data;
using VelveRia.Models;
using Xamarin.Forms;

namespace VelveRia.ViewModels
{
    /// <summary>
    /// The supporter's notifications; HasItems tells NotificationsPage to show the list or the
    /// empty state.
    /// </summary>
    class NotificationPageViewModel : BaseViewModel
    {
        public ObservableCollection<NotificationItem> NotificationListViewItems { get; } = new ObservableCollection<NotificationItem>();

        public Command RefreshNotificationListViewCommand { get; }

        public bool HasItems => NotificationListViewItems.Count > 0;

        public NotificationPageViewModel()
        {
            // The command always forces a refresh.
            RefreshNotificationListViewCommand = new Command(async () => await ExecuteRefreshNotificationListViewCommand(true));
        }

        public async Task ExecuteRefreshNotificationListViewCommand(bool forceRefresh)
        {
            IsBusy = true;
            try
            {
                var items = await new NotificationDataSource().GetItemsAsync(forceRefresh);

                // The list is cleared only after the fetch returns, so a failed fetch keeps the
                // previous items.
                NotificationListViewItems.Clear();
                foreach (var item in items)
                {
                    // The nested properties are read directly, so an item whose properties is null
                    // throws a NullReferenceException and stops the refresh.
                    NotificationListViewItems.Add(new NotificationItem
                    {
                        NotificationID = item.notification_id,
                        NotificationType = item.properties.notification_type,
                        Text = item.properties.text,
                        Status = item.properties.status,
                        Sent = item.properties.sent,
                        Updated = item.properties.updated
                    });
                }
            }
            finally
            {
                IsBusy = false;
                // Raised after every refresh, so the page's choice between the list and the empty
                // state follows the new count.
                OnPropertyChanged(nameof(HasItems));
            }
        }
    }
}
