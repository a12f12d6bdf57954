/*
 * Reads and acts on a single beneficiary post through REST calls: fetching the post, fetching its
 * comments, liking it and adding a comment. Each call creates a new authenticated client. Failed
 * reads return empty objects, while a failed like or comment returns false. BeneficiaryPostItem is
 * both the deserialized post and a bindable Xamarin.Forms object. It derives like text, icon font
 * and colour from likes and isLiked, and raises change notices so bound views refresh when isLiked
 * changes.
 */
using System;
using System.Linq;
using System.Text;
using System.Threading.Tasks;

using Newtonsoft.Json;

using Xamarin.Forms;

using VelveRia.Services;
using VelveRia.ViewModels;

namespace VelveRia.Data
{
    class BeneficiaryPostDataSource
    {
        private RESTClient client;

        public BeneficiaryPostDataSource()
        {

        }

        public async Task<BeneficiaryPostItem> GetItemAsync(string id)
        {
            // Each call creates a new client and stores it in the field, so the field holds
            // whichever client was made last.
            client = new RESTClient(true);
            client.HasAuthHeader = true;

            RESTResponse response = await client.GetAsync("beneficiary-post/profile/id/" + id, typeof(BeneficiaryPostItem), true);

            if (response.IsSuccessStatusCode == true)
            {
                return await Task.FromResult((BeneficiaryPostItem)response.ResponseObject);
            }
            else
            {
                // Failure yields a blank post with likes, shares and comments at 0 and every
                // string null.
                return await Task.FromResult(new BeneficiaryPostItem());
            }
        }

        public async Task<BeneficiaryPostCommentList> GetCommentsByIdAsync(string id)
        {
            client = new RESTClient(true);
            client.HasAuthHeader = true;

            RESTResponse response = await client.GetAsync("beneficiary-post/comments/id/" + id, typeof(BeneficiaryPostCommentList), true);

            if (response.IsSuccessStatusCode == true)
            {
                return await Task.FromResult((BeneficiaryPostCommentList)response.ResponseObject);
            }
            else
            {
                // Failure yields an empty comment list object instead of throwing.
                return await Task.FromResult(new BeneficiaryPostCommentList());
            }
        }

        public async Task<bool> Like(string id)
        {
            client = new RESTClient(true);
            client.HasAuthHeader = true;

            // The like request has no body; the post id in the path identifies the post.
            RESTResponse response = await client.PostAsync(null, "beneficiary-post/likes/save/" + id, typeof(BeneficaryPostInteractionResponseData), true);

            if (response.IsSuccessStatusCode == true)
            {
                BeneficaryPostInteractionResponseData data = (BeneficaryPostInteractionResponseData)response.ResponseObject;

                // Success needs both an HTTP success status and a body whose success field is
                // exactly the string "true". A value of "True", or a missing field, gives false.
                if(data.success == "true")
                {
                    return await Task.FromResult(true);
                }
            }
            return await Task.FromResult(false);
        }

        public async Task<bool> Comment(string id, string text)
        {
            client = new RESTClient(true);
            client.HasAuthHeader = true;

            // Serialized as a single comment key through the JsonProperty name, then posted to the
            // post id's comment path.
            BeneficiaryPostCommentRequestData data = new BeneficiaryPostCommentRequestData { comment = text };

            RESTResponse response = await client.PostAsync(data, "beneficiary-post/comments/save/" + id, typeof(BeneficaryPostInteractionResponseData), true);

            if (response.IsSuccessStatusCode == true)
            {
                BeneficaryPostInteractionResponseData responseData = (BeneficaryPostInteractionResponseData)response.ResponseObject;

                if (responseData.success == "true")
                {
                    return await Task.FromResult(true);
                }
            }
            return await Task.FromResult(false);
        }
    }

    class BeneficiaryPostLikeRequestData
    {
        [JsonProperty("beneficiary_post_id")]
        public string beneficiary_post_id { get; set; }
        [JsonProperty("supporter_id")]
        public string supporter_id { get; set; }
    }
    
    public class BeneficiaryPostCommentRequestData
    {
        [JsonProperty("comment")]
        public string comment { get; set; }
    }
    
    /// <summary>
    /// The success field is a string, not a bool, which is why Like and Comment compare it as text.
    /// </summary>
    public class BeneficaryPostInteractionResponseData
    {
        [JsonProperty("success")]
        public string success { get; set; }
    }

    public class BeneficiaryPostItem : VelveRia.ViewModels.ObservableObject
    {
        [JsonProperty("beneficiary_post_id")]
        public string beneficiary_post_id { get; set; }

        [JsonProperty("created_supporter_id")]
        public string created_supporter_id { get; set; }

        [JsonProperty("created_supporter")]
        public string created_supporter { get; set; }

        [JsonProperty("beneficiary_id")]
        public string beneficiary_id { get; set; }

        [JsonProperty("beneficiary")]
        public string beneficiary { get; set; }

        [JsonProperty("title")]
        public string title { get; set; }

        [JsonProperty("description")]
        public string description { get; set; }

        [JsonProperty("image_id")]
        public string image_id { get; set; }

        [JsonProperty("comment_moderation")]
        public string comment_moderation { get; set; }

        [JsonProperty("published_status")]
        public string published_status { get; set; }

        [JsonProperty("reported_status")]
        public string reported_status { get; set; }

        [JsonProperty("published")]
        public string published { get; set; }

        [JsonProperty("beneficiary_post_type")]
        public string beneficiary_post_type { get; set; }

        /// <summary>
        /// A backing field, so the setter goes through SetProperty and raises a change for likes.
        /// </summary>
        private int _likes = 0;
        [JsonProperty("likes")]
        public int likes { get { return _likes; } set { SetProperty(ref _likes, value, "likes"); } }

        [JsonProperty("shares")]
        public int shares { get; set; }

        [JsonProperty("comments")]
        public int comments { get; set; }

        [JsonProperty("_deleted")]
        public string _deleted { get; set; }


        /// <summary>
        /// Both sources are rebuilt on every read. The hero image uses the post id, and the
        /// thumbnail uses the beneficiary id.
        /// </summary>
        public ImageSource HeroImageSource { get { return ImageSource.FromUri(new Uri("http://cdn.photos.example/image/post/id/" + beneficiary_post_id + "/banner.jpg")); } }
        public ImageSource ThumbnailImageSource { get { return ImageSource.FromUri(new Uri("http://cdn.photos.example/image/beneficiary/id/" + beneficiary_id + "/thumbnail.jpg")); } }

        private bool _isLiked = false;
        /// <summary>
        /// After updating the flag, the setter also raises change notices for the four properties
        /// computed from it, so bound views re-read them.
        /// </summary>
        [JsonProperty("is_liked")]
        public bool isLiked { get { return _isLiked; } set { SetProperty(ref _isLiked, value, "isLiked"); OnPropertyChanged("likeDescription"); OnPropertyChanged("isLikeDescription"); OnPropertyChanged("LikeFontFamily"); OnPropertyChanged("LikeTextColor"); } }

        /// <summary>
        /// Builds the like summary from isLiked and likes. Liked with likes = 3 gives "You and 2
        /// others like this post". Liked with likes of 1 or 0 gives "You like this post". Not liked
        /// with likes = 4 gives "4 like this post", and with likes = 0 gives an empty string.
        /// </summary>
        public string likeDescription
        {
            get
            {
                StringBuilder sb = new StringBuilder();

                if (isLiked)
                {
                    if (likes > 1)
                    {
                        sb.Append(string.Format("You and {0} others like this post", likes - 1));
                    }
                    else
                    {
                        sb.Append("You like this post");
                    }
                }
                else
                {
                    if (likes > 0)
                    {
                        sb.Append(string.Format("{0} like this post", likes));
                    }
                }
                return sb.ToString();
            }
        }
        /// <summary>
        /// True only when likes is above 0.
        /// </summary>
        public bool isLikeDescription
        {
            get { return likes > 0; }
        }
        /// <summary>
        /// Solid icon font when liked and regular otherwise, so the same glyph shows filled or
        /// outlined.
        /// </summary>
        public string LikeFontFamily
        {
            get
            {
                if(isLiked)
                {
                    return FontResources.FontAwesome5FreeSolid;
                }
                else
                {
                    return FontResources.FontAwesome5FreeRegular;
                }
            }
        }
        /// <summary>
        /// Accent colour when liked and normal text colour otherwise.
        /// </summary>
        public Color LikeTextColor
        {
            get
            {
                if (isLiked)
                {
                    return ColourResources.AccentColor;
                }
                else
                {
                    return ColourResources.CopyNormal;
                }
            }
        }
    }
}
