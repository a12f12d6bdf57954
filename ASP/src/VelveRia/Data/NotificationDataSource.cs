/*
 * Read-only notification store that loads the supporter's notifications from the REST endpoint
 * into a static list that every instance shares. GetItemsAsync is the only working member; the
 * add, delete, single-get and update methods return tasks faulted with NotSupportedException. A
 * static busy flag makes overlapping callers poll every 100 ms until the load in progress ends. A
 * static dirty flag set by InvalidateCache forces the next call to reload.
 */
using System;
using System.Collections.Generic;
using System.Threading.Tasks;
using VelveRia.Models;
using Xamarin.Forms;
using VelveRia.Services;

namespace VelveRia.Data
{
    class NotificationDataSource : IDataStore<JSONNotificationItem>
    {
        /// <summary>
        /// Static, so all instances share one cache; the first constructor creates it.
        /// </summary>
        static List<JSONNotificationItem> items;
        static bool isBusy;
        static bool isDirty;
        RESTClient client;

        public static void InvalidateCache()
        {
            isDirty = true;
        }

        public NotificationDataSource()
        {
            if (items == null)
            {
                items = new List<JSONNotificationItem>();
            }

            this.client = new RESTClient(true);
        }
        
        public async Task<bool> AddItemAsync(JSONNotificationItem item)
        {
            throw new NotSupportedException();
        }

        public async Task<bool> DeleteItemAsync(string id)
        {
            throw new NotSupportedException();
        }

        public async Task<JSONNotificationItem> GetItemAsync(string id)
        {
            throw new NotSupportedException();
        }

        public async Task<IEnumerable<JSONNotificationItem>> GetItemsAsync(bool forceRefresh = false)
        {
            // Waits for a load already in progress, checking again every 100 ms.
            while (isBusy)
            {
                await Task.Delay(100);
            }

            isBusy = true;
            try
            {

            // Reloads when asked, when the cache is empty, or after InvalidateCache. A failed
            // request leaves the list empty and still clears isDirty, so the next call reloads
            // only because Count is 0.
            if (forceRefresh || items.Count == 0 || isDirty)
            {
                items.Clear();
                client = new RESTClient(true);
                client.HasAuthHeader = true;
                RESTResponse response = await client.GetAsync("/supporters/notification", typeof(JSONNotificationList), true);
                if (response.IsSuccessStatusCode)
                {
                    JSONNotificationList list = (JSONNotificationList)response.ResponseObject;
                    foreach (JSONNotificationItem item in list.notifications)
                    {
                        items.Add(item);
                    }
                }

                isDirty = false;
            }
            }
            finally
            {
                // Cleared in finally, so a failed request doesn't leave later callers polling
                // forever.
                isBusy = false;
            }

            // Returns the shared list itself, so a later reload changes what earlier callers hold.
            return await Task.FromResult(items);
        }

        public async Task<bool> UpdateItemAsync(JSONNotificationItem item)
        {
            throw new NotSupportedException();
        }
    }
}
