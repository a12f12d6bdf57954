using VelveRia.Models;
using VelveRia.Services;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace VelveRia.Data
{
    /// <summary>
    /// This is a Singleton Service implementation for fetching Items from app server
    /// </summary>
    class CardItemDataSource : IDataStore<Card>
    {
        /// <summary>
        /// Static, so every instance shares and returns the same list; a caller holding an earlier
        /// result sees it cleared and refilled on the next fetch.
        /// </summary>
        static List<Card> items;
        RESTClient client;
        static bool isBusy = false;
        /// <summary>
        /// This class only ever sets isDirty to true and never reads it, so GetItemsAsync refetches
        /// on every call regardless.
        /// </summary>
        static bool isDirty = true;

        public static void InvalidateCache()
        {
            isDirty = true;
        }

        public CardItemDataSource()
        {
            if (items == null)
            {
                items = new List<Card>();
            }
            client = new RESTClient(true);
        }

        /// <summary>
        /// Adding an item is not supported
        /// </summary>
        /// <param name="item"></param>
        /// <returns></returns>
        public async Task<bool> AddItemAsync(Card item)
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
        public async Task<Card> GetItemAsync(string id)
        {
            throw new System.NotSupportedException();
        }

        /// <summary>
        /// Get all the items from app server
        /// </summary>
        /// <param name="forceRefresh"></param>
        /// <returns></returns>
        public async Task<IEnumerable<Card>> GetItemsAsync(bool forceRefresh = false)
        {
            // Crude gate on a static flag so two callers do not clear and fill the shared list at
            // once; the check and set are not atomic, so it relies on calls arriving on one
            // thread.
            while (isBusy)
            {
                await Task.Delay(10);
            }
            // isBusy is reset in the finally block below even if the account fetch throws.
            isBusy = true;
            try
            {

            AccountItemDatasource ds = new AccountItemDatasource();
            IEnumerable<JSONAccountItem> accountList = (await ds.GetItemsAsync(forceRefresh));

            // Cleared before refilling, so an empty account list yields an empty card list rather
            // than stale cards.
            items.Clear();

            foreach (JSONAccountItem account in accountList)
            {

                //Filter to get cards only
                //Get ms cards only
                if (account.properties.system_id == "1" && account.properties.swipe_identifier_type == "card_number")
                {
                    // Unlike the linked list, AccountId here comes from properties.account_id
                    // rather than the top-level account_id.
                    items.Add(new Card()
                    {
                        AccountId = account.properties.account_id,
                        CardNumber = account.properties.swipe_identifier,
                        CardType = account.properties.description,//Getting Label i.e. VelveRia from Account JSON Description
                        CardStatus = account.properties.status,
                        ImageName = getImageName(account)//Card image comes from assets based on description
                    });
                }

            }
            }
            finally
            {
                isBusy = false;
            }

            // items is already a list, so Task.FromResult only wraps it; the shared list itself is
            // returned, not a copy.
            return await Task.FromResult(items);
        }


        /// <summary> 
        /// Updating an item is not supported
        /// </summary>
        /// <param name="item"></param>
        /// <returns></returns>
        public async Task<bool> UpdateItemAsync(Card item)
        {
            throw new System.NotSupportedException();
        }

        /// <summary>
        /// Matching is case-insensitive, so "VelveRia" and "VELVERIA" both hit; a description
        /// containing both names gets the velveria image because it is tested first. A null
        /// description throws.
        /// </summary>
        private string getImageName(JSONAccountItem account)
        {
            if (account.properties.description.ToLower().Contains("velveria"))
                return "card_ms_velveria_1.png"; //velveria logo
            else if (account.properties.description.ToLower().Contains("myplanet"))
                return "card_ms_myplanet.png"; //myplanet logo
            else
                return "card_ms_velveria_2.png"; //default
        }


    }
}
