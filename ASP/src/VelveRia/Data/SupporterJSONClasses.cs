/*
 * Holds the request and response shapes for the supporter operations, which Json.NET serializes
 * and parses through RESTClient. Property names are the JSON keys as sent and received, so
 * renaming one changes the wire format. Initializers give nested objects and lists a non-null
 * default when the JSON leaves a key out, though an explicit JSON null still replaces them.
 * Several types extend others, so a derived request carries every base field and a derived
 * response carries the base profile fields as well.
 */
using VelveRia.Models;
using System.Collections.Generic;

namespace VelveRia.Data
{
    public class JSONSupporterBeneficiaryAddRequestData
    {
        public string beneficiary_id { get; set; }
    }

    public class JSONSupporterBeneficiaryRemoveRequestData
    {
        public string beneficiary_id { get; set; }
    }

    /// <summary>
    /// Adds the beneficiary list to the profile fields; AddBeneficiaryAsync returns this after a
    /// successful add.
    /// </summary>
    public class JSONSupporterBeneficiaryAddResponse : JSONSupporterProfileResponse
    {
        public List<JSONBeneficiaryProfileResponse> beneficiaries { get; set; } = new List<JSONBeneficiaryProfileResponse>();
    }

    /// <summary>
    /// The same shape as the add response; RemoveBeneficiaryAsync returns it after a successful
    /// removal.
    /// </summary>
    public class JSONSupporterBeneficiaryRemoveResponse : JSONSupporterProfileResponse
    {
        public List<JSONBeneficiaryProfileResponse> beneficiaries { get; set; } = new List<JSONBeneficiaryProfileResponse>();
    }

    public class JSONSupporterSaveRequestData
    {
        public string firstname { get; set; }
        public string surname { get; set; }
        public string id_number { get; set; }
        public string passport_number { get; set; }
        public string date_of_birth { get; set; }
        public string email_address { get; set; }
        public string cellno { get; set; }
    }

    /// <summary>
    /// Serializes the base save fields plus the card, password and device details, and SignupAsync
    /// posts it whole.
    /// </summary>
    public class JSONSupporterSignupRequestData : JSONSupporterSaveRequestData
    {
        public string card_number { get; set; }
        public string password { get; set; }
        public string registration_id { get; set; }
        public string device { get; set; }
        /// <summary>
        /// Both consent flags are sent as true unless the caller sets them to false before posting.
        /// </summary>
        public bool consent_marketing_ms { get; set; } = true;
        public bool consent_marketing_ww { get; set; } = true;
    }

    public class JSONSupporterSignupCard
    {
        public string card_number { get; set; }
    }

    /// <summary>
    /// SignupAsync parses this from a success body and also from a failed status's body, where
    /// errors carries codes such as err_supporter_exists.
    /// </summary>
    public class JSONSupporterSignupResponseData
    {
        public JSONSupporterProfileResponse supporter { get; set; }
        public JSONSupporterSignupCard card { get; set; }
        /// <summary>
        /// The initializer keeps token non-null when a response leaves the key out.
        /// </summary>
        public JSONAuthenticationToken token { get; set; } = new JSONAuthenticationToken();
        public List<JSONError> errors { get; set; } = new List<JSONError>();
    }

    public class JSONRegisterDeviceRequestData
    {
        public string registration_id { get; set; }
        public string old_registration_id { get; set; }
        public string device { get; set; }
        public string supporter_id { get; set; }
    }

    public class JSONRegisterDeviceResponseData
    {
        /// <summary>
        /// registration is non-null after parsing unless the JSON holds an explicit null.
        /// </summary>
        public JSONFCMRegistration registration { get; set; } = new JSONFCMRegistration();
    }

    public class JSONFCMRegistration
    {
        public string fcm_registration_id { get; set; }
    }

    public class JSONSupporterProfileResponse
    {
        public string supporter_id { get; set; }
        public string self { get; set; }
        /// <summary>
        /// GetProfileAsync and UpdateProfileAsync read properties from this wrapper, and the
        /// initializer keeps it non-null when the key is absent.
        /// </summary>
        public JSONSupporterProfileProperties properties { get; set; } = new JSONSupporterProfileProperties();
    }

    public class JSONSupporterProfileProperties
    {
        public string supporter_id { get; set; }
        public string distribution_id { get; set; }
        public string title { get; set; }
        public string initials { get; set; }
        public string firstname { get; set; }
        public string surname { get; set; }
        public string id_number { get; set; }
        public string passport_number { get; set; }
        public string date_of_birth { get; set; }
        public string gender { get; set; }
        public string language { get; set; }
        public string salutation { get; set; }
        public string email_address { get; set; }
        public string cellno { get; set; }
        public string tellno1 { get; set; }
        public string tellno2 { get; set; }
        public string address_line1 { get; set; }
        public string address_line2 { get; set; }
        public string address_line3 { get; set; }
        public string address_line4 { get; set; }
        public string postcode { get; set; }
        public string status { get; set; }
        public string greeting { get; set; }
    }

    public class JSONSetPasswordRequestData
    {
        /// <summary>
        /// SetPasswordAsync posts both values as given; nothing here checks that they match.
        /// </summary>
        public string password { get; set; }
        public string confirm { get; set; }
    }

    public class JSONSupporterSearchRequestData
    {
        /// <summary>
        /// SearchAsync posts this. Fields left null are written as JSON nulls, since no serializer
        /// settings are given.
        /// </summary>
        public string supporter_id { get; set; }
        public string firstname { get; set; }
        public string surname { get; set; }
        public string tellno { get; set; }
        public string email_address { get; set; }
        public string card_number { get; set; }
    }

    public class JSONSupporterPasswordResetRequestData
    {
        /// <summary>
        /// PasswordResetAsync posts this, and a 401 for it is shown as a wrong verification code.
        /// </summary>
        public string supporter_id { get; set; }
        public string otp { get; set; }
        public string token { get; set; }
        public string password { get; set; }
    }
}
