/*
 * Wraps two OTP calls. CreateOtpAsync posts the recipient, channel and first name to tokens/otp
 * and returns a token. ValidateOtpAsync posts that token with the user's code to
 * tokens/otp/validate. The token from the first call is therefore an input of the second.
 */
using System;
using System.Threading.Tasks;
using System.Net.Http;
using System.Net.Http.Headers;
using VelveRia.Helpers;
using Newtonsoft.Json;

namespace VelveRia.Data
{
    public class OtpApi
    {
        public async Task<JSONOtpToken> CreateOtpAsync(string to, string channel, string firstname)
        {
            RESTClient client = new RESTClient(false);

            JSONCreateOtpRequestData data = new JSONCreateOtpRequestData { to = to, channel = channel, firstname = firstname };
            RESTResponse response = await client.PostAsync(data, "tokens/otp", typeof(JSONOtpToken), true);
            if (response.IsSuccessStatusCode)
            {
                return (JSONOtpToken)response.ResponseObject;
            }

            // Any non-success status yields null, so callers must check before reading token.
            return null;
        }

        public async Task<bool> ValidateOtpAsync(string otp, string token)
        {
            RESTClient client = new RESTClient(false);

            JSONOtpValidateRequestData data = new JSONOtpValidateRequestData { otp = otp, token = token };
            // Only the status code decides the result; the body is typed as the empty class below
            // and is never read.
            RESTResponse response = await client.PostAsync(data, "tokens/otp/validate", typeof(JSONEmptyBodyResponseData), true);
            if (response.IsSuccessStatusCode)
            {
                return true;
            }
            return false;
        }

    }

    public class JSONOtpToken
    {
        public string token { get; set; }
    }

    public class JSONCreateOtpRequestData
    {
        public string to { get; set; }
        public string firstname { get; set; }
        public string channel { get; set; }
   }

    public class JSONOtpValidateRequestData
    {
        public string otp { get; set; }
        public string token { get; set; }
    }

    /// <summary>
    /// Has no members; it only names the response type for a call whose body is not used.
    /// </summary>
    public class JSONEmptyBodyResponseData
    {
     }
}
