/*
 * Fetches one page of transactions by POSTing a page-and-count filter through RESTClient, and maps
 * each returned transaction's properties into a TransactionListItem. InvalidateCache sets the
 * static isDirty flag, which is shared by every instance, and GetItemsAsync clears it after each
 * fetch.
 */
using VelveRia.Models;
using VelveRia.Services;
using System;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace VelveRia.Data
{
    class TransactionItemDataSource : IDataStore<TransactionListItem>
    {
        /// <summary>
        /// Created once per data source with the default hasAuthHeader of true.
        /// </summary>
        RESTClient client { get; }
        /// <summary>
        /// Because it is static, a call to InvalidateCache from anywhere affects every instance.
        /// </summary>
        static bool isDirty = false;

        public static void InvalidateCache()
        {
            isDirty = true;
        }

        public TransactionItemDataSource()
        {
            client = new RESTClient();
        }

        public Task<bool> AddItemAsync(TransactionListItem item)
        {
            throw new NotImplementedException();
        }

        public Task<bool> DeleteItemAsync(string id)
        {
            throw new NotImplementedException();
        }

        public Task<TransactionListItem> GetItemAsync(string id)
        {
            throw new NotImplementedException();
        }

        public async Task<IEnumerable<TransactionListItem>> GetItemsAsync(bool forceRefresh = false)
        {
            // A call that passes only forceRefresh binds here, because C# prefers the overload
            // that needs no omitted optional arguments; it asks for page 0 with 20 items.
            return await GetItemsAsync(forceRefresh, 0, 20);
        }

        public async Task<IEnumerable<TransactionListItem>> GetItemsAsync(bool forceRefresh = false, int page = 0, int count = 20)
        {
            // The constructor has already added the header, and the setter adds nothing when the
            // header is already on, so the token sent is the one read at construction.
            client.HasAuthHeader = true;

            List<TransactionListItem> items = new List<TransactionListItem>();

            var data = new JSONTransactionListFilter();
            data.page = page;
            data.count = count;

            // The filter is serialized with its property names as keys; for example, page 2 and
            // count 20 post page 2 and count 20 in the JSON body.
            var response = await client.PostAsync(data, "/supporters/transaction", typeof(JSONTransactionList));

            // A failed or offline request leaves the list empty rather than null.
            if (response.IsSuccessStatusCode)
            {
                foreach (var transaction in ((JSONTransactionList)response.ResponseObject).transactions)
                {
                    items.Add(new TransactionListItem()
                        {
                            TransactionDateTime = transaction.properties.transaction_date,
                            Amount = transaction.properties.amount,
                            Partner = transaction.properties.partner
                        }
                    );
                }
            }

            // Cleared whether or not the request succeeded.
            isDirty = false;
            
            return await Task.FromResult(items);
        }

        public Task<bool> UpdateItemAsync(TransactionListItem item)
        {
            throw new NotImplementedException();
        }
    }

    /// <summary>
    /// The body of the transaction request; its property names are the JSON keys.
    /// </summary>
    class JSONTransactionListFilter
    {
        public int page { get; set; }
        public int count { get; set; }
    }
}
