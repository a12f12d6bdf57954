/*
 * Holds one page of news articles read from JSON; the constructor starts the articles list empty,
 * so it is not null by default.
 */
using System.Collections.Generic;

namespace VelveRia.Data
{
    public class JSONNewsList
    {
        public int page { get; set; }
        public int count { get; set; }
        public List<JSONNewsListItem> articles { get; set; }

        public JSONNewsList() 
        {
            articles = new List<JSONNewsListItem>();
        }
    }
}
