/*
 * Defines the app's data models: a view-facing Card, the shared static CurrentUser, and a set of
 * JSON-shaped classes whose snake_case property names match the keys of the service payloads. The
 * list and wrapper classes create their child collections and property objects in their
 * constructors, so a newly built instance starts with empty members instead of null ones. The
 * view-facing items (Card, NewsItem, NotificationItem, TransactionListItem) turn their stored
 * strings into Xamarin.Forms ImageSource values. Those values come from resources embedded under
 * the VelveRia.Resources.drawable prefix, or from a web URI. No item caches its image, so every
 * read of an image property builds a new ImageSource.
 */
using System.Reflection;
using Xamarin.Forms;

namespace VelveRia.Models
{
    public class Card
    {
        public string AccountId { get; set; }
        public string CardNumber { get; set; }
        public string CardType { get; set; }
        public string CardStatus { get; set; }
        public bool IsMasked { get; set; }
        public bool IsOrderable { get; set; }
        public string ImageName { get; set; }

        /// <summary>
        /// True only when a number is present and none of it is hidden. A masked value such as
        /// "1234****5678" contains "*" and yields false, as does a null or empty number.
        /// </summary>
        public bool IsBarcodeable
        {
            get { return !string.IsNullOrEmpty(CardNumber) && !CardNumber.Contains("*"); }
        }

        /// <summary>
        /// Appends ImageName directly to the resource prefix, so ImageName must carry its file
        /// extension. For example, "ms_circle.png" resolves to
        /// "VelveRia.Resources.drawable.ms_circle.png".
        /// </summary>
        public ImageSource ImageSource
        {
            get
            {
                return ImageSource.FromResource($"VelveRia.Resources.drawable.{ImageName}");
            }
        }
    }

    /// <summary>
    /// Both members are static, so every caller in the process reads and writes the same single
    /// pair of values, and no instance is ever needed.
    /// </summary>
    public class CurrentUser
    {
        public static string SupporterId { get; set; }
        public static string DisplayName { get; set; }
    }

    public class Item
    {
        public string Id { get; set; }
        public string Text { get; set; }
        public string Description { get; set; }
    }

    /// <summary>
    /// The constructor fills properties and errors, so code reading a freshly created item can walk
    /// errors without a null check.
    /// </summary>
    public class JSONAccountItem
    {
        public JSONAccountItem()
        {
            properties = new JSONAccountItemProperties();
            errors = new System.Collections.Generic.List<JSONError>();
        }

        public string account_id { get; set; }
        public string self { get; set; }
        public JSONAccountItemProperties properties { get; set; }
        public string image { get; set; }
        public System.Collections.Generic.List<JSONError> errors { get; set; }
    }

    public class JSONAccountItemProperties
    {
        public string account_id { get; set; }
        public string swipe_identifier { get; set; }
        public string swipe_identifier_type { get; set; }
        public string description { get; set; }
        public string system_id { get; set; }
        public string card_holder_name { get; set; }
        public string first_transaction_date { get; set; }
        public string last_transaction_date { get; set; }
        public string status { get; set; }
        /// <summary>
        /// Kept as the raw string from the payload, while Card.IsOrderable is a bool, so moving
        /// between the two needs an explicit conversion.
        /// </summary>
        public string orderable { get; set; }
    }

    public class JSONSupporterAccountAddRequestData
    {
        public string account_id { get; set; }
        public string swipe_identifier { get; set; }
    }

    public class JSONSupporterAccountRemoveRequestData
    {
        public string account_id { get; set; }
        public string swipe_identifier { get; set; }
    }

    /// <summary>
    /// Has no members, so deserializing a response into it keeps none of the response content.
    /// </summary>
    public class JSONNullResponse
    {
    }

    internal class JSONAccountList
    {
        /// <summary>
        /// Starts accounts as an empty list, so a fresh instance iterates as zero accounts rather
        /// than throwing.
        /// </summary>
        public JSONAccountList()
        {
            accounts = new System.Collections.Generic.List<JSONAccountItem>();
        }

        public System.Collections.Generic.List<JSONAccountItem> accounts { get; set; }
    }

    public class JSONAuthenticationToken
    {
        public string uid { get; set; }
        public string token { get; set; }
        /// <summary>
        /// The expiry stays an unparsed string, so any comparison against the current time requires
        /// parsing it first.
        /// </summary>
        public string expires { get; set; }
    }

    /// <summary>
    /// Carries only the identifying and image fields of Card, without the status or flag members.
    /// </summary>
    internal class JSONCardPreference
    {
        public string AccountId { get; set; }
        public string CardNumber { get; set; }
        public string CardType { get; set; }
        public string ImageName { get; set; }
    }

    public class JSONChannel
    {
        public string supporter_id { get; set; }
        public string type { get; set; }
        public string label { get; set; }
        public string consent { get; set; }
        public string handle { get; set; }
        public string mandatory { get; set; }
        public string contractual { get; set; }
        public string marketing { get; set; }
    }

    public class JSONChannelList
    {
        public JSONChannelList()
        {
            channels = new System.Collections.Generic.List<JSONChannel>();
        }

        public System.Collections.Generic.List<JSONChannel> channels { get; set; }
    }

    public class JSONChannelCheckResponse
    {
        public bool check { get; set; }
    }

    public class JSONError
    {
        public string code { get; set; }
        public string msg { get; set; }
    }

    //Notification
    internal class JSONNotificationList
    {
        public JSONNotificationList()
        {
            notifications = new System.Collections.Generic.List<JSONNotificationItem>();
        }

        /// <summary>
        /// Unlike most fields in these classes, timestamp and the notification dates are typed as
        /// DateTime, so the deserializer must be able to parse them.
        /// </summary>
        public System.DateTime timestamp { get; set; }
        public System.Collections.Generic.List<JSONNotificationItem> notifications { get; set; }
    }

    internal class JSONNotificationItem
    {
        public JSONNotificationItem()
        {
            properties = new JSONNotificationItemProperties();
        }

        public string notification_id { get; set; }
        public string self { get; set; }
        public JSONNotificationItemProperties properties { get; set; }
    }

    internal class JSONNotificationItemProperties
    {
        public string notification_id { get; set; }
        public string notification_type { get; set; }
        public string text { get; set; }
        public string status { get; set; }
        public System.DateTime sent { get; set; }
        public System.DateTime updated { get; set; }
    }

    internal class JSONSupporterBeneficiaryAddRequestData
    {
        public string beneficiary_id { get; set; }
    }

    public class JSONSupporterBeneficiaryAddResponseData
    {
        public string supporter_id { get; set; }
        public string self { get; set; }
        public JSONSupporterProperties properties { get; set; }
        public Data.JSONBeneficiaryList beneficiaries { get; set; }
    }

    /// <summary>
    /// Has no members, so any supporter properties present in a beneficiary-add response are
    /// dropped.
    /// </summary>
    public class JSONSupporterProperties
    {
    }

    //Transaction
    internal class JSONTransactionList
    {
        /// <summary>
        /// Paging values arrive as strings and must be parsed before use in arithmetic.
        /// </summary>
        public string page { get; set; }
        public string count { get; set; }
        public System.Collections.Generic.List<JSONTransactionListItem> transactions { get; set; }
    }

    internal class JSONTransactionListItem
    {
        public string transaction_id { get; set; }
        public string self { get; set; }
        public JSONTransactionListItemProperties properties { get; set; }
    }

    internal class JSONTransactionListItemProperties
    {
        public string transaction_batch_id { get; set; }
        public string partner_id { get; set; }
        public string partner { get; set; }
        public System.DateTime transaction_date { get; set; }
        public string card_number { get; set; }
        public string amount { get; set; }
        public string status { get; set; }
        public string transaction_id { get; set; }
    }
    //End Transaction

    internal class LinkedCardItem : Card
    {
    }

    internal class LoginCredentials
    {
        public string card_number { get; set; }
        public string password { get; set; }
    }

    internal class NewsItem
    {
        public string Title { get; set; }
        public string Hero { get; set; }
        /// <summary>
        /// Chooses among three sources in order. A blank Hero gives the bundled placeholder. A Hero
        /// starting with "/" is treated as a site-relative path and appended to a fixed site base,
        /// so "/img/a.jpg" becomes that base followed by "/img/a.jpg". Any other value is passed to
        /// System.Uri as a complete address, which throws UriFormatException if the value is not
        /// absolute.
        /// </summary>
        public ImageSource HeroImageSource
        {
            get
            {
                if (string.IsNullOrWhiteSpace(Hero))
                    return ImageSource.FromResource("VelveRia.Resources.drawable.ms_circle.png");
                if (Hero.StartsWith("/"))
                    return ImageSource.FromUri(new System.Uri("http://www.portal.example" + Hero));
                return ImageSource.FromUri(new System.Uri(Hero));
            }
        }
        public string Description { get; set; }
        public string Link { get; set; }
        public string Thumbnail { get; set; }
        public string Category { get; set; }
        public System.DateTime Published { get; set; }
        public string BeneficiaryPostId { get; set; }
    }

    internal class NotificationItem
    {
        public string NotificationID { get; set; }
        public string NotificationType { get; set; }
        public string Text { get; set; }
        public string Status { get; set; }
        public System.DateTime Sent { get; set; }
        public System.DateTime Updated { get; set; }

        /// <summary>
        /// Returns the same placeholder resource for every notification, whatever its type or
        /// status.
        /// </summary>
        public ImageSource ImageSource
        {
            get
            {
                return ImageSource.FromResource("VelveRia.Resources.drawable.ms_circle.png");
            }
        }
    }

    internal class TransactionListItem
    {
        public System.DateTime TransactionDateTime { get; set; }
        public string TransactionDate
        {
            // Formats the date as a four-digit year, two-digit month and two-digit day joined by
            // dashes, and drops the time of day.
            get { return TransactionDateTime.ToString("yyyy-MM-dd"); }
        }
        public string Partner { get; set; }
        public string Amount { get; set; }
        /// <summary>
        /// Compares a lowercased copy of Partner against fixed keywords and returns the logo of the
        /// first match, so the order of the branches decides which logo wins. The first two checks
        /// match the keyword anywhere in the name, while the later checks require the name to start
        /// with it. For example, a partner with a leading space fails every StartsWith check. Names
        /// that match nothing fall back to the placeholder. The assembly argument makes the lookup
        /// search this model's assembly for the resource.
        /// </summary>
        public ImageSource ImageSource
        {
            get
            {
                if (Partner.ToLower().Contains("woolworths"))
                {
                    return ImageSource.FromResource("VelveRia.Resources.drawable.woolworths.png", typeof(TransactionListItem).GetTypeInfo().Assembly);
                }
                else if (Partner.ToLower().Contains("engen"))
                {
                    return ImageSource.FromResource("VelveRia.Resources.drawable.engen.png", typeof(TransactionListItem).GetTypeInfo().Assembly);
                }
                else if (Partner.ToLower().StartsWith("waltons"))
                {
                    return ImageSource.FromResource("VelveRia.Resources.drawable.bidvest.png", typeof(TransactionListItem).GetTypeInfo().Assembly);
                }
                else if (Partner.ToLower().StartsWith("builders") || Partner.ToLower().StartsWith("massbuild"))
                {
                    return ImageSource.FromResource("VelveRia.Resources.drawable.builders-logo.jpg", typeof(TransactionListItem).GetTypeInfo().Assembly);
                }
                else if (Partner.ToLower().StartsWith("loot.co.za"))
                {
                    return ImageSource.FromResource("VelveRia.Resources.drawable.loot.png", typeof(TransactionListItem).GetTypeInfo().Assembly);
                }
                else
                    return ImageSource.FromResource("VelveRia.Resources.drawable.ms_circle.png", typeof(TransactionListItem).GetTypeInfo().Assembly);
            }
        }
    }

    internal class WalkthroughItem
    {
        public ImageSource Image { get; set; }
        /// <summary>
        /// The circle image is stored per item, even though every item built in this code uses the
        /// same resource.
        /// </summary>
        public ImageSource MS_Circle_Image { get; set; }
        public string Title { get; set; }
        public string Content { get; set; }
    }
}
