/*
 * Fetches beneficiary data for the signed-in supporter from REST endpoints and flattens the JSON
 * wrappers into plain property objects. Supported and suggested beneficiaries are held in static
 * lists shared by every instance, each guarded by its own busy flag. Search and single-profile
 * lookups go to the server on every call. The supported list also has a dirty flag, set through
 * InvalidateCache, that makes the next GetSupportedAsync reload it. IsSupporting only reads that
 * cached list, so it needs an earlier GetSupportedAsync call to give current answers.
 */
using System;
using System.Collections.Generic;
using System.Threading.Tasks;

using VelveRia.Services;

namespace VelveRia.Data
{
    public class BeneficiaryDataSource
    {
        private RESTClient client;
        /// <summary>
        /// The busy flags are separate per list, so a supported reload never waits on a suggested
        /// reload.
        /// </summary>
        private static bool isSuggestedBusy = false;
        private static bool isSupportedBusy = false;
        /// <summary>
        /// Only the supported list has a dirty flag. The suggested list reloads only when forced or
        /// when empty.
        /// </summary>
        private static bool isSupportedDirty = false;

        private static List<JSONBeneficiaryProfileSummaryProperties> supportedBeneficiaries;
        private static List<JSONBeneficiaryProfileProperties> suggestedBeneficiaries;

        // Force the array of supported beneficiaries to be reloaded
        public static void InvalidateCache()
        {
            isSupportedDirty = true;
        }
        
        // Return the current state of the cache
        public static bool IsCacheDirty()
        {
            return isSupportedDirty;
        }

        public BeneficiaryDataSource()
        {
            // The lists are created only when null, so a later instance reuses what an earlier one
            // cached.
            client = new RESTClient(true);

            if (supportedBeneficiaries == null)
            {
                supportedBeneficiaries = new List<JSONBeneficiaryProfileSummaryProperties>();
            }

            if (suggestedBeneficiaries == null)
            {
                suggestedBeneficiaries = new List<JSONBeneficiaryProfileProperties>();
            }
        }

        public async Task<IEnumerable<JSONBeneficiaryProfileSummaryProperties>> GetSupportedAsync(bool forceRefresh = false)
        {
            // Checks every 10 ms until any other supported reload finishes, then claims the flag.
            // The finally block releases it even if the request throws.
            while (isSupportedBusy)
            {
                await Task.Delay(10);
            }
            isSupportedBusy = true;
            try
            {

            // Reloads when forced, when the list is empty, or after invalidation. The list is
            // cleared before the request, so a failed request leaves it empty and the next call
            // fetches again.
            if (forceRefresh || supportedBeneficiaries.Count == 0 || isSupportedDirty)
            {
                supportedBeneficiaries.Clear();

                client = new RESTClient(true);
                client.HasAuthHeader = true;

                RESTResponse response = await client.GetAsync("/supporters/beneficiary", typeof(JSONSupportedBeneficiaryProfileList), true);

                if (response.IsSuccessStatusCode == true)
                {
                    JSONSupportedBeneficiaryProfileList list = (JSONSupportedBeneficiaryProfileList)response.ResponseObject;

                    // Each envelope holds the summary under properties, and only that inner object
                    // is kept.
                    foreach (JSONSupportedBeneficiaryProfileEnvelope envelope in list.beneficiaries)
                    {
                        supportedBeneficiaries.Add(envelope.properties);
                    }
                }
                // Cleared whether the request succeeded or not.
                isSupportedDirty = false;
            }
            }
            finally
            {
                isSupportedBusy = false;
            }

            // Returns the shared static list, not a copy.
            return await Task.FromResult(supportedBeneficiaries);
        }

        public async Task<IEnumerable<JSONBeneficiaryProfileProperties>> GetSuggestedAsync(bool forceRefresh = false)
        {
            while (isSuggestedBusy)
            {
                await Task.Delay(10);
            }
            isSuggestedBusy = true;
            try
            {

            // With no dirty flag, a server answer with no entries looks the same as an unloaded
            // cache, so that case refetches on every call.
            if (forceRefresh == true || suggestedBeneficiaries.Count == 0)
            {
                suggestedBeneficiaries.Clear();

                client = new RESTClient(true);
                client.HasAuthHeader = true;

                RESTResponse response = await client.GetAsync("/supporters/beneficiary/suggested", typeof(JSONSuggestedBeneficiaryList), true);

                if (response.IsSuccessStatusCode == true)
                {
                    JSONSuggestedBeneficiaryList list = (JSONSuggestedBeneficiaryList)response.ResponseObject;

                    foreach (JSONBeneficiaryProfileResponse profileResponse in list.suggested)
                    {
                        suggestedBeneficiaries.Add(profileResponse.properties);
                    }
                }
            }
            }
            finally
            {
                isSuggestedBusy = false;
            }

            return await Task.FromResult(suggestedBeneficiaries);
        }

        public async Task<IEnumerable<JSONBeneficiaryProfileProperties>> GetSearchResultsAsync(BeneficiarySearchFilter filter)
        {
            // Not cached. Each search builds a fresh list, which stays empty when the request
            // fails.
            List<JSONBeneficiaryProfileProperties> results = new List<JSONBeneficiaryProfileProperties>();

            client = new RESTClient(true);
            client.HasAuthHeader = true;

            // The filter object is sent as the POST body, with category and province nested under
            // its filter property.
            RESTResponse response = await client.PostAsync(filter, "/beneficiaries/beneficiary/search", typeof(JSONBeneficiarySearchResultList), true);

            if (response.IsSuccessStatusCode == true)
            {
                JSONBeneficiarySearchResultList list = (JSONBeneficiarySearchResultList)response.ResponseObject;

                foreach (JSONBeneficiaryProfileResponse r in list.beneficiaries)
                {
                    results.Add(r.properties);
                }
            }

            return await Task.FromResult(results);
        }

        public async Task<JSONBeneficiaryProfileProperties> GetItemAsync(string id)
        {
            client = new RESTClient(true);
            client.HasAuthHeader = true;

            RESTResponse response = await client.GetAsync("/beneficiaries/beneficiary/id/" + id, typeof(JSONBeneficiaryProfileResponse), true);

            if (response.IsSuccessStatusCode == true)
            {
                return await Task.FromResult(((JSONBeneficiaryProfileResponse)response.ResponseObject).properties);
            }
            else
            {
                // On failure this returns a blank profile with every field null instead of
                // throwing. Callers must inspect a field such as beneficiary_id to tell it apart
                // from a real profile.
                return await Task.FromResult(new JSONBeneficiaryProfileProperties());
            }
        }

        /// <summary>
        /// Scans the cached supported list with ordinal string equality on beneficiary_id and makes
        /// no request. Example: with cached ids "4" and "9", IsSupporting("9") is true and
        /// IsSupporting("09") is false.
        /// </summary>
        public bool IsSupporting(string beneficiary_id)
        {
            if (supportedBeneficiaries == null)
            {
                throw new Exception("Supported Beneficiary List has not been initialised yet, call GetSupportedAsync() first");
            }
            else
            {
                // An empty cache answers false, whether it was never loaded or was just cleared by
                // a failed reload.
                if (supportedBeneficiaries.Count > 0)
                {
                    bool retVal = false;

                    foreach (JSONBeneficiaryProfileSummaryProperties profile in supportedBeneficiaries)
                    {
                        if (profile.beneficiary_id.Equals(beneficiary_id))
                        {
                            retVal = true;
                            break;
                        }
                    }
                    return retVal;
                }
                else
                {
                    return false;
                }
            }
        }       
    }

    /// <summary>
    /// The supported endpoint's response. The list initializer gives an empty list to iterate when
    /// the body has no beneficiaries key.
    /// </summary>
    public class JSONSupportedBeneficiaryProfileList
    {
        public List<JSONSupportedBeneficiaryProfileEnvelope> beneficiaries { get; set; } = new List<JSONSupportedBeneficiaryProfileEnvelope>();

        public JSONSupportedBeneficiaryProfileList()
        {
        }
    }

    public class JSONSupportedBeneficiaryProfileEnvelope
    {
        public string self { get; set; }
        public string beneficiary_id { get; set; }
        /// <summary>
        /// Defaults to an empty object, so a missing properties key yields a summary with null
        /// fields rather than a null reference.
        /// </summary>
        public JSONBeneficiaryProfileSummaryProperties properties { get; set; } = new JSONBeneficiaryProfileSummaryProperties();

        public JSONSupportedBeneficiaryProfileEnvelope()
        {
        }
    }

    /// <summary>
    /// The flat summary kept in the supported cache. Every value, including ratio, is carried as a
    /// string.
    /// </summary>
    public class JSONBeneficiaryProfileSummaryProperties
    {
        public string beneficiary_id { get; set; }
        public string name { get; set; }
        public string ratio { get; set; }
        public string beneficiary_type_id { get; set; }
        public string beneficiary_type { get; set; }

        public JSONBeneficiaryProfileSummaryProperties()
        {
        }
    }

    /// <summary>
    /// The suggested endpoint's response. Page and count arrive as strings, and the data source
    /// does not read them.
    /// </summary>
    public class JSONSuggestedBeneficiaryList
    {
        public string page { get; set; }
        public string count { get; set; }
        public List<JSONBeneficiaryProfileResponse> suggested { get; set; } = new List<JSONBeneficiaryProfileResponse>();

        public JSONSuggestedBeneficiaryList()
        {
        }
    }

    /// <summary>
    /// Adds nothing to JSONBeneficiaryList. It gives the search call its own deserialization target
    /// type.
    /// </summary>
    public class JSONBeneficiarySearchResultList : JSONBeneficiaryList
    {
    }

    public class JSONBeneficiaryList
    {
        public string page { get; set; }
        public string count { get; set; }
        public List<JSONBeneficiaryProfileResponse> beneficiaries { get; set; } = new List<JSONBeneficiaryProfileResponse>();

        public JSONBeneficiaryList()
        {
        }
    }

    /// <summary>
    /// A shared envelope for suggested, search and single-profile responses. GetItemAsync reads
    /// properties from it directly.
    /// </summary>
    public class JSONBeneficiaryProfileResponse
    {
        public string self { get; set; }
        public string beneficiary_id { get; set; }
        public JSONBeneficiaryProfileProperties properties { get; set; } = new JSONBeneficiaryProfileProperties();

        public JSONBeneficiaryProfileResponse()
        {
        }
    }

    /// <summary>
    /// The full profile. Every field, including counts and flags, arrives as a string, so any
    /// numeric use needs parsing by the caller.
    /// </summary>
    public class JSONBeneficiaryProfileProperties
    {
        public string beneficiary_id { get; set; }
        public string name { get; set; }
        public string co_id { get; set; }
        public string co { get; set; }
        public string beneficiary_type_id { get; set; }
        public string beneficiary_type { get; set; }
        public string region_id { get; set; }
        public string region { get; set; }
        public string tellno { get; set; }
        public string cellno { get; set; }
        public string faxno { get; set; }
        public string email_address { get; set; }
        public string website_url { get; set; }
        public string card_cost { get; set; }
        public string bee_percentage { get; set; }
        public string external_ref { get; set; }
        public string ofin_external_ref { get; set; }
        public string vat_number { get; set; }
        public string keywords { get; set; }
        public string number_of_learners { get; set; }
        public string doe_quintile { get; set; }
        public string status { get; set; }
        public string is_featured { get; set; }
        public string description { get; set; }
        public string address_line1 { get; set; }
        public string address_line2 { get; set; }
        public string address_line3 { get; set; }
        public string address_line4 { get; set; }
        public string postcode { get; set; }
        public string supporters { get; set; }
        public string raised_last_month { get; set; }

        public JSONBeneficiaryProfileProperties()
        {
        }
    }

    /// <summary>
    /// Serialized as the search POST body. Page and count are strings, like the response fields.
    /// </summary>
    public class BeneficiarySearchFilter
    {
        public string name { get; set; }
        public string page { get; set; }
        public string count { get; set; }
        /// <summary>
        /// Initialized so the body always contains a filter object, with category and province null
        /// unless set.
        /// </summary>
        public BeneficiarySearchCategoryFilter filter { get; set; } = new BeneficiarySearchCategoryFilter();
    }

    public class BeneficiarySearchCategoryFilter
    {
        public string category { get; set; }
        public string province { get; set; }
    }
}
