/*
 * Models one post interaction record as it arrives in JSON, with every value, dates and flags
 * included, held as a string and never parsed. Each setter passes its backing field by ref to the
 * inherited SetProperty. BeneficiaryPostCommentList unwraps a response whose "comments" key holds
 * an array of these records.
 */
using Newtonsoft.Json;

namespace VelveRia.Data
{
    public class BeneficiaryPostComment : VelveRia.ViewModels.ObservableObject
    {

        string _beneficiary_post_interaction_id;

        [JsonProperty("beneficiary_post_interaction_id")]
        public string beneficiary_post_interaction_id
        {
            get { return _beneficiary_post_interaction_id; }
            set { SetProperty(ref _beneficiary_post_interaction_id, value); }
        }

        string _beneficiary_post_id;

        [JsonProperty("beneficiary_post_id")]
        public string beneficiary_post_id
        {
            get { return _beneficiary_post_id; }
            set { SetProperty(ref _beneficiary_post_id, value); }
        }

        string _supporter_id;
        [JsonProperty("supporter_id")]
        public string supporter_id
        {
            get { return _supporter_id; }
            set { SetProperty(ref _supporter_id, value); }
        }

        string _interaction_type;
        [JsonProperty("interaction_type")]
        public string interaction_type
        {
            get { return _interaction_type; }
            set { SetProperty(ref _interaction_type, value); }
        }

        string _comment;
        [JsonProperty("comment")]
        public string comment
        {
            get { return _comment; }
            set { SetProperty(ref _comment, value); }
        }

        string _beneficiary_post_interaction_parent_id;
        [JsonProperty("beneficiary_post_interaction_parent_id")]
        public string beneficiary_post_interaction_parent_id
        {
            get { return _beneficiary_post_interaction_parent_id; }
            set { SetProperty(ref _beneficiary_post_interaction_parent_id, value); }
        }

        string _reported_status;
        [JsonProperty("reported_status")]
        public string reported_status
        {
            get { return _reported_status; }
            set { SetProperty(ref _reported_status, value); }
        }

        /// <summary>
        /// Kept as text like every other field here, so callers compare strings rather than
        /// booleans.
        /// </summary>
        string _deleted;
        [JsonProperty("deleted")]
        public string deleted
        {
            get { return _deleted; }
            set { SetProperty(ref _deleted, value); }
        }


        string _created;

        /// <summary>
        /// The JSON key has a leading underscore that the property name drops. Renaming the
        /// property keeps the mapping, but changing this attribute string stops the value from
        /// deserializing.
        /// </summary>
        [JsonProperty("_created")]
        public string created
        {
            get { return _created; }
            set { SetProperty(ref _created, value); }
        }



        string _updated_date;
        /// <summary>
        /// Same mapping as created: the key "_updated_date" fills updated_date.
        /// </summary>
        [JsonProperty("_updated_date")]
        public string updated_date
        {
            get { return _updated_date; }
            set { SetProperty(ref _updated_date, value); }
        }

        string _title;
        [JsonProperty("title")]
        public string title
        {
            get { return _title; }
            set { SetProperty(ref _title, value); }
        }

        string _supporter;
        [JsonProperty("supporter")]
        public string supporter
        {
            get { return _supporter; }
            set { SetProperty(ref _supporter, value); }
        }

        /// <summary>
        /// A fixed resource path, the same for every record whatever the supporter. With no setter
        /// it is skipped when reading JSON, but Newtonsoft still writes it, like the null
        /// ErrorImageSource, when serializing a record.
        /// </summary>
        public string ImageSource { get { return "resource://VelveRia.Resources.drawable.avatar.jpg"; } }
        public string ErrorImageSource { get { return null; } }

    }

    /// <summary>
    /// Wrapper for a JSON object whose "comments" key holds the array. The comments field stays
    /// null when that key is absent.
    /// </summary>
    public class BeneficiaryPostCommentList
    {
        [JsonProperty("comments")]
        public BeneficiaryPostComment[] comments;
    }
}
