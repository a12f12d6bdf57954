/*
 * Runs a partner search by posting the filter to the partner search endpoint with the auth header
 * on, and returns the partners found. A static busy flag makes searches wait on each other across
 * instances: a second caller polls every 100 ms until the first one ends.
 */
using System;
using System.Collections.Generic;
using System.Threading.Tasks;
using VelveRia.Models;
using Xamarin.Forms;
using VelveRia.Services;

namespace VelveRia.Data
{
    internal class PartnerDataSource
    {
        static bool isBusy;

        public async Task<List<JSONPartnerSearchResultItem>> SearchAsync(JSONPartnerSearchParameters filter)
        {
            while (isBusy)
            {
                await Task.Delay(100);
            }

            isBusy = true;

            // Stays empty when the status is not a success, so callers get an empty list, not
            // null.
            List<JSONPartnerSearchResultItem> items = new List<JSONPartnerSearchResultItem>();
            try
            {
            RESTClient client = new RESTClient(true);
            client.HasAuthHeader = true;
            RESTResponse response = await client.PostAsync(filter, "/partners/partner/search", typeof(JSONPartnerSearchResult), true);
            if (response.IsSuccessStatusCode)
            {
                JSONPartnerSearchResult data = (JSONPartnerSearchResult)response.ResponseObject;
                foreach (JSONPartnerSearchResultItem item in data.partners)
                {
                    items.Add(item);
                }
            }
            }
            finally
            {
                // Cleared in finally, so an exception from the request doesn't leave later
                // searches waiting forever.
                isBusy = false;
            }

            return await Task.FromResult(items);
        }
    }
}
