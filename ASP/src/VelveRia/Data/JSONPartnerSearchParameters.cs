/*
 * Holds the filter that PartnerDataSource.SearchAsync posts: a name, two positions with string
 * lat, lon and range, and the page and count to request.
 */
namespace VelveRia.Data
{
    class JSONPartnerSearchParameters
    {
        public string name { get; set; }
        /// <summary>
        /// Both positions start as empty instances, so callers can set lat or lon without creating
        /// them first.
        /// </summary>
        public JSONPartnerSearchPosition location { get; set; } = new JSONPartnerSearchPosition();
        public JSONPartnerSearchPosition coordinates { get; set; } = new JSONPartnerSearchPosition();
        public int page { get; set; }
        public int count { get; set; }
    }

    class JSONPartnerSearchPosition
    {
        public string lat { get; set; }
        public string lon { get; set; }
        public string range { get; set; }
    }

}
