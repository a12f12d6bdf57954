using VelveRia.Globals;
using VelveRia.Models;
using VelveRia.Services;
using System.Collections.Generic;
using System.Threading.Tasks;
using Xamarin.Essentials;

namespace VelveRia.Data
{
    /// <summary>
    /// This is a Singleton Service implementation for fetching Items from app server
    /// </summary>
    class LinkedCardItemDataSource : IDataStore<LinkedCardItem>
    {
        /// <summary>
        /// Shared across instances like the own-card list; callers receive this same list object.
        /// </summary>
        static List<LinkedCardItem> items;
        WWCardImageMap _WWCardImageMap = new WWCardImageMap();
        RESTClient client;
        static bool isBusy = false;
        static bool isDirty = true;

        public static void InvalidateCache()
        {
            isDirty = true;
        }

        public LinkedCardItemDataSource()
        {
            if (items == null)
            {
                items = new List<LinkedCardItem>();
            }
            // The field initialiser already assigns the map, so this branch is never taken.
            if (_WWCardImageMap == null)
            {
                _WWCardImageMap = new WWCardImageMap();
            }
            client = new RESTClient(true);
        }

        /// <summary>
        /// Adding an item is not supported
        /// </summary>
        /// <param name="item"></param>
        /// <returns></returns>
        public async Task<bool> AddItemAsync(LinkedCardItem item)
        {
            throw new System.NotSupportedException();
        }

        /// <summary>
        /// Deleting an item is not supported
        /// </summary>
        /// <param name="id"></param>
        /// <returns></returns>
        public async Task<bool> DeleteItemAsync(string id)
        {
            throw new System.NotSupportedException();
        }

        /// <summary>
        /// Getting an item by its id is not supported
        /// </summary>
        /// <param name="id"></param>
        /// <returns></returns>
        public async Task<LinkedCardItem> GetItemAsync(string id)
        {
            throw new System.NotSupportedException();
        }

        /// <summary>
        /// Get all the items from app server
        /// </summary>
        /// <param name="forceRefresh"></param>
        /// <returns></returns>
        public async Task<IEnumerable<LinkedCardItem>> GetItemsAsync(bool forceRefresh = false)
        {

            // Same non-atomic busy wait as the own-card source; isBusy is reset in the finally
            // block below even if the account fetch throws.
            while (isBusy)
            {
                await Task.Delay(10);
            }
            isBusy = true;
            try
            {

            AccountItemDatasource ds = new AccountItemDatasource();
            IEnumerable<JSONAccountItem> accountList = (await ds.GetItemsAsync(forceRefresh));


            items.Clear();


            foreach (JSONAccountItem account in accountList)
            {

                //Filter to get cards only
                //Filter out MS cards
                if (account.properties.system_id != "1" && account.properties.swipe_identifier_type == "card_number")
                {
                    items.Add(new LinkedCardItem()
                    {
                        AccountId = account.account_id,
                        CardNumber = account.properties.swipe_identifier,
                        CardType = account.properties.description,
                        CardStatus = account.properties.status,
                        ImageName = getImageName(account)//Card image comes from assets based on swipe_identifier
                    });
                }
            }
            // Set here but never read in this class, so the cache is refetched on every call.
            isDirty = false;
            }
            finally
            {
                isBusy = false;
            }

            return await Task.FromResult(items);
        }



        /// <summary>
        /// Updating an item is not supported
        /// </summary>
        /// <param name="item"></param>
        /// <returns></returns>
        public async Task<bool> UpdateItemAsync(LinkedCardItem item)
        {
            throw new System.NotSupportedException();
        }

        /// <summary>
        /// Only system "2" accounts are looked up in the WW map by card number; every other partner
        /// system falls back to the default image.
        /// </summary>
        private string getImageName(JSONAccountItem account)
        {
            string imageName = "card_ms_velveria_2.png"; //default

            //Check to see if WW Card
            if (account.properties.system_id == "2")
            {
                // Whatever the map returns replaces the default, so a miss that returns null
                // leaves the card without an image.
                imageName = _WWCardImageMap.GetWWCardImageName(account.properties.swipe_identifier);
            }
            return imageName;

        }
    }
}
