/*
 * Loads the supporter timeline from "supporters/timeline" into a static list shared by every
 * instance, refetching only when forced or when the list is empty. TimelineItem is the
 * deserialized article and adds computed, bindable properties: a shortened description, the
 * post-kind flags, image sources, and like text, font and colour. The isLiked setter raises change
 * events for the like-dependent properties. The subclasses copy a base item into an instance of
 * their own type. JSONTimelineItemList is the response envelope whose articles feed the list.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net.Http;
using System.Threading.Tasks;
using Newtonsoft.Json;
using VelveRia.Data;

namespace VelveRia.Services
{
	class TimelineDasource : IDataStore<TimelineItem>
	{
        /// <summary>
        /// Static, so every instance reads and refills the same list; the first constructor call
        /// creates it.
        /// </summary>
        static List<TimelineItem> items;
        /// <summary>
        /// Callers that find this set wait in 100 ms steps until the running refresh ends.
        /// </summary>
        static bool isBusy;
        RESTClient client;

        public TimelineDasource()
        {
            if (items == null) { items = new List<TimelineItem>(); }
            // Created without an auth header; GetItemsAsync turns the header on before each
            // request.
            client = new RESTClient(false);
        }

        public async Task<IEnumerable<TimelineItem>> GetItemsAsync(bool forceRefresh = false)
        {
            // A simple excluse lock on refreshing data, will block until the operation is complete
            while (isBusy)
            {
                await Task.Delay(100);
            }

            isBusy = true;
            try
            {
            // Example: the first call finds the list empty and fetches; a second unforced call
            // returns the same list with no request. An unsuccessful response leaves the list
            // empty, so the next call fetches again.
            if (forceRefresh || items.Count == 0)
            {
                // Cleared before the request, so a forced refresh that fails returns an empty
                // list.
                items.Clear();
                this.client.HasAuthHeader = true;

                var t = await this.client.GetAsync("supporters/timeline", typeof(JSONTimelineItemList), true);
                if (t.IsSuccessStatusCode)
                {
                    foreach (var item in ((JSONTimelineItemList)t.ResponseObject).articles)
                    {
                        items.Add(item);
                    }
                }
            }

            }
            finally
            {
                // Cleared whether or not the request throws, so later calls do not keep waiting.
                isBusy = false;
            }

            // Returns the shared list itself, so callers holding it see the contents change on a
            // later refresh.
            return await Task.FromResult(items);
        }

        /// <summary>
        /// The timeline is read-only here; the other store operations throw NotSupportedException.
        /// </summary>
        public Task<bool> AddItemAsync(TimelineItem item) => throw new NotSupportedException();
        public Task<bool> UpdateItemAsync(TimelineItem item) => throw new NotSupportedException();
        public Task<bool> DeleteItemAsync(string id) => throw new NotSupportedException();
        public Task<TimelineItem> GetItemAsync(string id) => throw new NotSupportedException();
    }

    public class TimelineItem : VelveRia.ViewModels.ObservableObject
    {
        public string beneficiary_post_id { get; set; }
        public string beneficiary_id { get; set; }
        public string title { get; set; }
        public string description { get; set; }
        public string image_id { get; set; }
        public string comment_moderation { get; set; }
        public string published_status { get; set; }
        public string reported_status { get; set; }
        public string created_supporter_id { get; set; }
        public string published { get; set; }
        public string _created { get; set; }
        public string _updated { get; set; }
        public string _deleted { get; set; }
        public string created_supporter { get; set; }
        public string beneficiary { get; set; }
        public string beneficiary_post_type { get; set; }
        public string location { get; set; }
        public string location_latitude { get; set; }
        public string location_longitude { get; set; }
        public string event_date { get; set; }
        public Int32 likes { get; set; }
        public string shares { get; set; }
        public string comments { get; set; }
        public string reported { get; set; }
        public string link { get; set; }
        public string thumbnail { get; set; }
        public string hero { get; set; }
        public string category { get; set; }

        /// <summary>
        /// Splits on single spaces. Text of more than 60 pieces is cut to the first 60 plus "
        /// [...]", so 75 words give 60 words and the marker, while exactly 60 stay unchanged. A
        /// null description throws NullReferenceException.
        /// </summary>
        public string shortDescription
        {
            get
            {
                if (description.Split(' ').Count() > 60)
                {
                    return String.Join(" ", description.Split(' ').Take(60).ToArray()) + " [...]";
                }
                else
                {
                    return description;
                }
            }
        }

        /// <summary>
        /// The kind depends only on beneficiary_post_id, so IsBeneficiaryPost and IsNewsArticle are
        /// always opposites.
        /// </summary>
        public bool IsBeneficiaryPost
        {
            get
            {
                return !string.IsNullOrEmpty(beneficiary_post_id);
            }
        }

        public bool IsNewsArticle
        {
            get
            {
                return string.IsNullOrEmpty(beneficiary_post_id);
            }
        }

        /// <summary>
        /// False on the base type.
        /// </summary>
        public bool IsBeneficiaryStrip
        {
            get
            {
                return false;
            }
        }

        /// <summary>
        /// For a news article with a hero value, a path starting with "/" is prefixed with the
        /// portal host, and anything else is parsed as an absolute URI. A beneficiary post uses a
        /// banner URL built from its post id. A news article without a hero falls through to the
        /// bundled circle image.
        /// </summary>
        public Xamarin.Forms.ImageSource HeroImageSource
        {
            get
            {
                if (this.IsNewsArticle && !String.IsNullOrWhiteSpace(this.hero))
                {
                    if (this.hero.StartsWith("/"))
                    {
                        return Xamarin.Forms.ImageSource.FromUri(new Uri("http://www.portal.example" + this.hero));
                    }
                    else
                    {
                        return Xamarin.Forms.ImageSource.FromUri(new Uri(this.hero));
                    }
                }
                else if (this.IsBeneficiaryPost)
                {
                    return Xamarin.Forms.ImageSource.FromUri(new Uri("http://cdn.portal.example/image/post/id/" + this.beneficiary_post_id + "/banner.jpg"));
                }
                return Xamarin.Forms.ImageSource.FromResource("VelveRia.Resources.drawable.ms_circle.png");
            }
        }

        /// <summary>
        /// News articles always use the bundled image; beneficiary posts use a thumbnail URL built
        /// from beneficiary_id.
        /// </summary>
        public Xamarin.Forms.ImageSource ThumbnailImageSource
        {
            get
            {
                if (this.IsNewsArticle)
                {
                    return Xamarin.Forms.ImageSource.FromResource("VelveRia.Resources.drawable.ms_circle.png");
                }
                else if (this.IsBeneficiaryPost)
                {
                    return Xamarin.Forms.ImageSource.FromUri(new Uri("http://cdn.portal.example/image/beneficiary/id/" + this.beneficiary_id + "/thumbnail.jpg"));
                }
                return Xamarin.Forms.ImageSource.FromResource("VelveRia.Resources.drawable.ms_circle.png");
            }
        }

        bool _isLiked;
        /// <summary>
        /// Maps the JSON field "is_liked" onto this property.
        /// </summary>
        [JsonProperty("is_liked")]
        public bool isLiked
        {
            get => _isLiked;
            set
            {
                // The dependent properties have no setters of their own, so this setter raises
                // their change events; a change to likes alone raises none.
                SetProperty( ref _isLiked, value );
                OnPropertyChanged("likeDescription");
                OnPropertyChanged("isLikeDescription");
                OnPropertyChanged("LikeFontFamily");
                OnPropertyChanged("LikeTextColor");                
            }
        }

        /// <summary>
        /// likes counts the supporter's own like. Liked with likes 5 gives "You and 4 others like
        /// this post". Liked with 1 or 0 gives "You like this post". Not liked with 3 gives "3 like
        /// this post". Not liked with 0 gives an empty string.
        /// </summary>
        public string likeDescription
        {
            get
            {
                if (isLiked) {
                    if (likes > 1)
                    {
                        return $"You and {likes - 1} others like this post";
                    }
                    else
                    {
                        return $"You like this post";
                    }
                }
                else  
                {
                    if (likes > 0)
                    {
                        return $"{likes} like this post";
                    }
                    else
                    {
                        return string.Empty;
                    }
                }
            }
        }

        /// <summary>
        /// True only when likes is above 0, so a liked item with likes 0 has description text while
        /// this is false.
        /// </summary>
        public bool isLikeDescription
        {
            get
            {
                return likes > 0;
            }
        }

        /// <summary>
        /// Solid icon font when liked, regular outline otherwise.
        /// </summary>
        public string LikeFontFamily
        {
            get
            {
                if (isLiked)
                {
                    return FontResources.FontAwesome5FreeSolid;
                }
                return FontResources.FontAwesome5FreeRegular;
            }
        }

        /// <summary>
        /// Accent colour when liked, normal copy colour otherwise.
        /// </summary>
        public Xamarin.Forms.Color LikeTextColor
        {
            get
            {
                if (isLiked)
                {
                    return ColourResources.AccentColor;
                }
                return ColourResources.CopyNormal;
            }
        }
    }

    public class NewsArticleTimelineItem : TimelineItem
    { 
        /// <summary>
        /// Copies each property by hand, so a property added to TimelineItem must be added here and
        /// in BeneficiaryPostTimelineItem. Setting isLiked goes through its setter and raises
        /// change events on the new object.
        /// </summary>
        public static NewsArticleTimelineItem FromTimelineItem(TimelineItem t)
        {
            return new NewsArticleTimelineItem()
            { 
                beneficiary_post_id = t.beneficiary_post_id,
                beneficiary_id = t.beneficiary_id,
                title = t.title,
                description = t.description,
                image_id = t.image_id,
                comment_moderation = t.comment_moderation,
                published_status = t.published_status,
                reported_status = t.reported_status,
                created_supporter_id = t.created_supporter_id,
                published = t.published,
                _created = t._created,
                _updated = t._updated,
                _deleted = t._deleted,
                created_supporter = t.created_supporter,
                beneficiary = t.beneficiary,
                beneficiary_post_type = t.beneficiary_post_type,
                location = t.location,
                location_latitude = t.location_latitude,
                location_longitude = t.location_longitude,
                event_date = t.event_date,
                likes = t.likes,
                shares = t.shares,
                comments = t.comments,
                reported = t.reported,
                link = t.link,
                thumbnail = t.thumbnail,
                hero = t.hero,
                category = t.category,
                isLiked = t.isLiked
            };
        }
    }

    public class BeneficiaryPostTimelineItem : TimelineItem
    {
        /// <summary>
        /// Same field-by-field copy as the news-article variant, producing a beneficiary-post
        /// instance.
        /// </summary>
        public static BeneficiaryPostTimelineItem FromTimelineItem(TimelineItem t)
        {
            return new BeneficiaryPostTimelineItem()
            {
                beneficiary_post_id = t.beneficiary_post_id,
                beneficiary_id = t.beneficiary_id,
                title = t.title,
                description = t.description,
                image_id = t.image_id,
                comment_moderation = t.comment_moderation,
                published_status = t.published_status,
                reported_status = t.reported_status,
                created_supporter_id = t.created_supporter_id,
                published = t.published,
                _created = t._created,
                _updated = t._updated,
                _deleted = t._deleted,
                created_supporter = t.created_supporter,
                beneficiary = t.beneficiary,
                beneficiary_post_type = t.beneficiary_post_type,
                location = t.location,
                location_latitude = t.location_latitude,
                location_longitude = t.location_longitude,
                event_date = t.event_date,
                likes = t.likes,
                shares = t.shares,
                comments = t.comments,
                reported = t.reported,
                link = t.link,
                thumbnail = t.thumbnail,
                hero = t.hero,
                category = t.category,
                isLiked = t.isLiked
            };
        }
    }

    public class BeneficiaryStripTimelineItem : TimelineItem
    {
        public BeneficiaryStripTimelineItem()
        {
            // Initialized so the collection is never null on a new strip item.
            Beneficiaries = new System.Collections.ObjectModel.ObservableCollection<BeneficiaryItem>();
        }
        public System.Collections.ObjectModel.ObservableCollection<BeneficiaryItem> Beneficiaries { get; set; }
    }

    /// <summary>
    /// Deserialization target for the timeline response.
    /// </summary>
    public class JSONTimelineItemList
    {
        public JSONTimelineItemList()
        {
            // A response without an articles field keeps this empty list, so the loop in
            // GetItemsAsync adds nothing.
            this.articles = new List<TimelineItem>();
        }

        public int page { get; set; }
        public int count { get; set; }
        public List<TimelineItem> articles { get; set; }
    }
}
