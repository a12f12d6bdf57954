/*
 * Shapes of the partner search response: a page and count plus a list of partners, each with an
 * id, a self value and a properties object. PartnerDataSource.SearchAsync casts the response to
 * JSONPartnerSearchResult and copies out its partners list. Every property value, including
 * latitude, longitude, distance and rank, is a string, so callers must parse numbers themselves.
 */
using System.Collections.Generic;

namespace VelveRia.Data
{
    class JSONPartnerSearchResult
    {
        public int page { get; set; }
        public int count { get; set; }
        /// <summary>
        /// Starts as an empty list rather than null, so code looping over partners has a list to
        /// iterate.
        /// </summary>
        public List<JSONPartnerSearchResultItem> partners { get; set; } = new List<JSONPartnerSearchResultItem>();
    }

    class JSONPartnerSearchResultItem
    {
        public string partner_id { get; set; }
        public string self { get; set; }
        
        /// <summary>
        /// Not initialized, so it stays null unless the response supplies it; check it before
        /// reading fields.
        /// </summary>
        public JSONPartnerSearchResultItemProperties properties { get; set; }
    }

    class JSONPartnerSearchResultItemProperties
    {
        /// <summary>
        /// The same partner_id name also appears on the item that holds these properties.
        /// </summary>
        public string partner_id { get; set; }
        public string region_id { get; set; }
        public string region { get; set; }
        public string co_id { get; set; }
        public string co { get; set; }
        public string partner_group_id { get; set; }
        public string name { get; set; }
        public string tellno { get; set; }
        public string cellno { get; set; }
        public string faxno { get; set; }
        public string email_address { get; set; }
        public string website_url { get; set; }
        public string route_name { get; set; }
        public string national_partner { get; set; }
        public string address { get; set; }
        public string tag_ids { get; set; }
        public string transaction_source { get; set; }
        public string rank { get; set; }
        public string external_ref { get; set; }
        public string ofin_external_ref { get; set; }
        public string vat_number { get; set; }
        public string keywords { get; set; }
        public string latitude { get; set; }
        public string longitude { get; set; }
        public string distance { get; set; }
        public string status { get; set; }
        public string distance_reference { get; set; }
  
    }
}
