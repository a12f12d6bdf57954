/*
 * Caches the signed-in supporter's account entries and fills that cache from the accounts endpoint
 * when needed. The cache is a list shared by every instance. GetItemsAsync is the only working
 * read, and the other interface members throw. InvalidateCache only marks the cache as stale, so
 * the refetch happens on the next GetItemsAsync call.
 */
using System;
using System.Collections.Generic;
using System.Threading.Tasks;

using VelveRia.Models;
using VelveRia.Services;

namespace VelveRia.Data
{
    class AccountItemDatasource: IDataStore<JSONAccountItem>
    {
        /// <summary>
        /// Static, so every instance sees one list. The constructor creates it once, and
        /// GetItemsAsync clears and refills it in place.
        /// </summary>
        private static List<JSONAccountItem> items;
        private static bool isBusy = false;
        private static bool isDirty = false;

        private RESTClient client;

        public static void InvalidateCache()
        {
            isDirty = true;
        }

        public AccountItemDatasource()
        {
            if (items == null)
            {
                items = new List<JSONAccountItem>();
            }
        }

        public async Task<bool> AddItemAsync(JSONAccountItem item)
        {
            // Because the method is async, this exception surfaces when the returned task is
            // awaited, not when the method is called.
            throw new NotSupportedException();
        }

        public async Task<bool> DeleteItemAsync(string id)
        {
            throw new NotSupportedException();
        }

        public async Task<JSONAccountItem> GetItemAsync(string id)
        {
            throw new NotSupportedException();
        }

        public async Task<IEnumerable<JSONAccountItem>> GetItemsAsync(bool forceRefresh = false)
        {
            // Checks every 10 ms until no other call holds the busy flag, so two reloads do not
            // interleave clearing and adding on the shared list. The finally block releases the
            // flag even if the request throws.
            while (isBusy)
            {
                await Task.Delay(10);
            }
            isBusy = true;
            try
            {

            // Reloads when forced, when the list is empty, or after InvalidateCache. The list is
            // cleared first, so a failed request leaves it empty and the next call tries again.
            if (forceRefresh || items.Count == 0 || isDirty)
            {
                items.Clear();

                client = new RESTClient(true);
                client.HasAuthHeader = true;

                RESTResponse response = await client.GetAsync("/supporters/account", typeof(List<JSONAccountItem>), true);

                if (response.IsSuccessStatusCode == true)
                {
                    List<JSONAccountItem> list = (List<JSONAccountItem>)response.ResponseObject;

                    foreach (JSONAccountItem account in list)
                    {
                        items.Add(account);
                    }
                }
                isDirty = false;
            }
            }
            finally
            {
                isBusy = false;
            }

            // Returns the shared list itself, not a copy, so callers see later reloads.
            return await Task.FromResult(items);
        }

        public async Task<bool> UpdateItemAsync(JSONAccountItem item)
        {
            throw new NotSupportedException();
        }
    }
}
