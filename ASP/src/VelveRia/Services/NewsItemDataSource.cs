/*
 * Supplies a read-only list of news items fetched from the "supporters/timeline" endpoint and
 * cached in a static list that every instance shares. GetItemsAsync is the only member that does
 * work: it waits on a static busy flag so overlapping calls do not clear and refill the cache
 * together, then reuses the cache unless it is empty or a refresh is forced. The add, delete,
 * get-by-id and update members throw NotSupportedException.
 */
using VelveRia.Data;
using VelveRia.Models;
using System;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace VelveRia.Services
{
    class NewsItemDataSource : IDataStore<NewsItem>
    {
        /// <summary>
        /// Static, so the cache outlives any one instance; the constructor creates it only on first
        /// use.
        /// </summary>
        static List<NewsItem> items;
        static bool isBusy = false;
        RESTClient client;

        public NewsItemDataSource()
        {
            if (items == null)
            {
                items = new List<VelveRia.Models.NewsItem>();
            }
            client = new RESTClient(false);
        }

        public async Task<bool> AddItemAsync(NewsItem item)
        {
            throw new NotSupportedException();
        }
        public async Task<bool> DeleteItemAsync(string id)
        {
            throw new NotSupportedException();
        }
        public async Task<NewsItem> GetItemAsync(string id)
        {
            throw new NotSupportedException();
        }

        public async Task<IEnumerable<NewsItem>> GetItemsAsync(bool forceRefresh = false)
        {
            while (isBusy)
            {
                // Polls every 100 ms until the loading call resets the flag.
                await Task.Delay(100);
            }
            isBusy = true;
            try
            {

            // A failed or empty fetch leaves the list empty, so the next call fetches again.
            if (forceRefresh || items.Count == 0)
            {
                items.Clear();
                client.HasAuthHeader = true;

                RESTResponse newsItems = await client.GetAsync("supporters/timeline", typeof(JSONNewsList), true);

                // On failure the cache stays cleared and callers get an empty list.
                if (newsItems.IsSuccessStatusCode)
                {
                    foreach (JSONNewsListItem item in ((JSONNewsList)(newsItems.ResponseObject)).articles)
                    {
                        items.Add(new Models.NewsItem()
                        {
                            Title = item.title,
                            Description = item.description,
                            Category = item.category,
                            Hero = item.hero,
                            Link = item.link,
                            Published = item.published,
                            Thumbnail = item.thumbnail
                        });
                    }
                }

            }

            }
            finally
            {
                // Reset in finally so an exception from the request does not leave later callers
                // waiting forever.
                isBusy = false;
            }
            // Returns the shared static list itself, so later refreshes change what earlier
            // callers hold.
            return await Task.FromResult(items);
        }

        public async Task<bool> UpdateItemAsync(NewsItem item)
        {
            throw new NotSupportedException();
        }
    }
}
