/*
 * Wraps the supporter operations of the API in one async method each, built on RESTClient. Every
 * method replaces the client field with a new RESTClient(true), so each request carries an
 * Authorization header built from the token IdentityService returns at that moment; most POST
 * calls also set a 500 ms minimum response time. Each method casts ResponseObject to the type it
 * asked RESTClient to parse. On failure it returns an empty value, null or false, in several cases
 * after showing an alert on Application.Current.MainPage. Successful beneficiary changes call
 * BeneficiaryDataSource.InvalidateCache.
 */
using System;
using System.Collections.Generic;
using System.Net;
using System.Threading.Tasks;
using VelveRia.Models;
using VelveRia.Services;
using Newtonsoft.Json;
using Xamarin.Forms;

namespace VelveRia.Data
{
    class SupporterDataSource
    {
        /// <summary>
        /// Replaced at the start of every method call.
        /// </summary>
        RESTClient client;

        public SupporterDataSource()
        {
            client = new RESTClient(true);
        }

        /// <summary>
        /// A failed or offline GET yields an empty properties object rather than null. GetAsync
        /// re-sends a failed status up to five times before this fallback is reached.
        /// </summary>
        public async Task<JSONSupporterProfileProperties> GetProfileAsync()
        {
            client = new RESTClient(true);
            client.HasAuthHeader = true;

            var response = await client.GetAsync("supporters/supporter", typeof(JSONSupporterProfileResponse));

            if (response.IsSuccessStatusCode)
            {
                // properties comes from the parsed JSONSupporterProfileResponse. Task.FromResult
                // only wraps the value, which is awaited straight back.
                return (await Task.FromResult(((JSONSupporterProfileResponse)response.ResponseObject).properties));
            }
            else
            {
                return (await Task.FromResult(new JSONSupporterProfileProperties()));
            }
        }

        /// <summary>
        /// Deletion is requested with a GET, so RESTClient's GET retry rules apply and a failed
        /// status is re-sent up to five times. The result tells only whether the final answer was a
        /// success.
        /// </summary>
        public async Task<bool> DeleteProfileAsync()
        {
            client = new RESTClient(true);
            client.HasAuthHeader = true;

            var response = await client.GetAsync("supporters/supporter/delete_profile", typeof(JSONNullResponse));

            if (response.IsSuccessStatusCode)
            {
                return true;
            }
            else
            {
                return false;
            }
        }

        /// <summary>
        /// Returns the saved profile's properties, or null after an alert, so callers must handle
        /// null.
        /// </summary>
        public async Task<JSONSupporterProfileProperties> UpdateProfileAsync(JSONSupporterSaveRequestData data)
        {
            client = new RESTClient(true);
            client.HasAuthHeader = true;
            client.SetMinResponseTime(500);

            var response = await client.PostAsync(data, "supporters/supporter/save", typeof(JSONSupporterProfileResponse));

            if (response.IsSuccessStatusCode)
            {
                return (await Task.FromResult(((JSONSupporterProfileResponse)response.ResponseObject).properties));
            }
            else
            {
                await Application.Current.MainPage.DisplayAlert("Error", "Sorry, we could'nt update your details right now.", "Ok");
                return null;
            }
        }

        public async Task<JSONSupporterSignupResponseData> SignupAsync(JSONSupporterSignupRequestData data)
        {
            client = new RESTClient(true);
            client.HasAuthHeader = true;
            client.SetMinResponseTime(500);

            var response = await client.PostAsync(data, "v2/supporters/supporter/save", typeof(JSONSupporterSignupResponseData));
            // ResponseObject is cast before the status check. After a failed status it is null,
            // because PostAsync parses error bodies only when asked, and offline it is an empty
            // instance; neither is returned on failure.
            var responseData = (JSONSupporterSignupResponseData)response.ResponseObject;
            if (response.IsSuccessStatusCode)
            {
                return responseData;
            }
            else
            {
                JSONSupporterSignupResponseData responseDataError = null;
                try
                {
                    // PostAsync keeps the raw body even after a failed status, so the error list
                    // is parsed from ResponseData here. Malformed JSON, an empty body or no
                    // connection all lead to the generic alert below.
                    responseDataError = response.ResponseData != null ? JsonConvert.DeserializeObject<JSONSupporterSignupResponseData>(response.ResponseData) : null;
                }
                catch (JsonException)
                {
                    responseDataError = null;
                }
                if( responseDataError != null && responseDataError.errors != null && responseDataError.errors.Count > 0 )
                {
                    // The first error with a recognised code chooses the message, and unrecognised
                    // codes are skipped. Example: errors with codes x and then
                    // err_card_already_issued show the card message.
                    foreach( var error in responseDataError.errors ) 
                    {
                        if( error.code == "err_supporter_exists")
                        {
                            await Application.Current.MainPage.DisplayAlert("", "It looks like you may already have an account with us. Try logging in insead, or use the forgot password if you need to reset your password. If this problem persists, please call us on 0800 555 0199.", "Ok");
                            return null;
                        }
                        else if( error.code == "err_card_already_issued")
                        {
                            await Application.Current.MainPage.DisplayAlert("", "Our records indicate that the card number you have provided has already been issued. Perhaps you have already registered an account with us. Try logging in instead, or give us a call on 0800 555 0199.", "Ok");
                            return null;
                        }
                    }
                }
                // Reached when the body cannot be parsed, when the error list is empty and when no
                // code is recognised.
                await Application.Current.MainPage.DisplayAlert("", "Sorry, something has gone wrong and we couldnt sign you up right now. If this problem persists, please call us on 0800 555 0199.", "Ok");
                return null;
            }
        }

        public async Task<JSONRegisterDeviceResponseData> RegisterDeviceAsync(JSONRegisterDeviceRequestData data)
        {
            client = new RESTClient(true);
            client.HasAuthHeader = true;
            client.SetMinResponseTime(500);

            // A failure returns null with no alert.
            var response = await client.PostAsync(data, "app/device/register", typeof(JSONRegisterDeviceResponseData));

            if (response.IsSuccessStatusCode)
            {
                return (JSONRegisterDeviceResponseData)response.ResponseObject;
            }
            else
            {
                return null;
            }
        }

        public async Task<JSONSupporterBeneficiaryAddResponse> AddBeneficiaryAsync(JSONSupporterBeneficiaryAddRequestData data)
        {
            client = new RESTClient(true);
            client.HasAuthHeader = true;
            client.SetMinResponseTime(500);

            var response = await client.PostAsync(data, "supporters/beneficiary/add", typeof(JSONSupporterBeneficiaryAddResponse));

            if (response.IsSuccessStatusCode)
            {
                var result = (JSONSupporterBeneficiaryAddResponse)response.ResponseObject;
                // The cache is invalidated only after a successful add, so a failed call leaves
                // the beneficiary cache as it was.
                BeneficiaryDataSource.InvalidateCache();
                return await Task.FromResult(result);
            }
            else
            {
                await Application.Current.MainPage.DisplayAlert(string.Empty, "Sorry, we couldn't add that beneficiary right now.", "Ok");
                return null;
            }
        }

        public async Task<JSONSupporterBeneficiaryRemoveResponse> RemoveBeneficiaryAsync(JSONSupporterBeneficiaryRemoveRequestData data)
        {
            client = new RESTClient(true);
            client.HasAuthHeader = true;
            client.SetMinResponseTime(500);

            var response = await client.PostAsync(data, "supporters/beneficiary/remove", typeof(JSONSupporterBeneficiaryRemoveResponse));

            if (response.IsSuccessStatusCode)
            {
                var result = (JSONSupporterBeneficiaryRemoveResponse)response.ResponseObject;
                // As with adding, the cache is invalidated only when the server accepted the
                // removal.
                BeneficiaryDataSource.InvalidateCache();
                return result;
            }
            else
            {
                await Application.Current.MainPage.DisplayAlert("Error", "Sorry, we could'nt remove that benefciary right now.", "Ok");
                return null;
            }
        }

        public async Task<JSONChannelList> GetChannelsAsync()
        {
            client = new RESTClient(true);
            client.HasAuthHeader = true;

            // GetAsync re-sends a failed GET up to five times with 250 ms pauses before this
            // method shows its alert.
            var response = await client.GetAsync("supporters/channel", typeof(JSONChannelList));

            if (response.IsSuccessStatusCode)
            {
                return (await Task.FromResult((JSONChannelList)response.ResponseObject));
            }
            else
            {
                await Application.Current.MainPage.DisplayAlert(string.Empty, "There was a problem while trying to communicate with our services. Please try again in a few minutes.", "Ok");
                return null;
            }
        }

        public async Task<JSONChannelCheckResponse> GetChannelCheckAsync()
        {
            client = new RESTClient(true);
            client.HasAuthHeader = true;

            // Follows the same GET retry rules as GetChannelsAsync, with its own alert on failure.
            var response = await client.GetAsync("supporters/channel/check", typeof(JSONChannelCheckResponse));

            if (response.IsSuccessStatusCode)
            {
                return (await Task.FromResult((JSONChannelCheckResponse)response.ResponseObject));
            }
            else
            {
                await Application.Current.MainPage.DisplayAlert("Error", "There was a problem while trying to get data from our services. Please try again in a few seconds.", "Ok");
                return null;
            }
        }

        public async Task<JSONChannelList> SetChannelsAsync(JSONChannelList channels)
        {
            client = new RESTClient(true);
            client.HasAuthHeader = true;
            client.SetMinResponseTime(500);

            // Json.NET serializes the posted channel list, and the server's list is returned in
            // its place.
            var response = await client.PostAsync(channels, "supporters/channel/save", typeof(JSONChannelList));

            if (response.IsSuccessStatusCode)
            {
                return ((JSONChannelList)response.ResponseObject);
            }
            else
            {
                await Application.Current.MainPage.DisplayAlert("Error", "There was a problem while trying to update data on  our services. Please try again in a few seconds.", "Ok");
                return null;
            }
        }

        public async Task<JSONAuthenticationToken> SetPasswordAsync(JSONSetPasswordRequestData data)
        {
            client = new RESTClient(true);
            client.HasAuthHeader = true;
            client.SetMinResponseTime(500);

            // Returns the token the server sends back; nothing here stores it.
            var response = await client.PostAsync(data, "supporters/auth/password", typeof(JSONAuthenticationToken));

            if (response.IsSuccessStatusCode)
            {
                return ((JSONAuthenticationToken)response.ResponseObject);
            }
            else
            {
                await Application.Current.MainPage.DisplayAlert("Error", "There was a problem while trying to update data on our services. Please try again in a few seconds.", "Ok");
                return null;
            }
        }

        public async Task<JSONAccountItem> AddAccountAsync(JSONSupporterAccountAddRequestData data)
        {
            client = new RESTClient(true);
            client.HasAuthHeader = true;

            // No minimum response time and no alert; a failure shows only as null.
            var response = await client.PostAsync(data, "supporters/account", typeof(JSONAccountItem));

            if (response.IsSuccessStatusCode)
            {
                return (JSONAccountItem)response.ResponseObject;
            }
            else
            {
                return null;
            }
        }

        public async Task<bool> RemoveAccountAsync(JSONSupporterAccountRemoveRequestData data)
        {
            client = new RESTClient(true);
            client.HasAuthHeader = true;

            var response = await client.PostAsync(data, "supporters/account/remove", typeof(JSONNullResponse));

            // True only for a success status; the JSONNullResponse parse result is not used.
            return response.IsSuccessStatusCode ? true : false; // Just return
        }

        public async Task<IEnumerable<JSONSupporterProfileProperties>> SearchAsync(JSONSupporterSearchRequestData data)
        {
            client = new RESTClient(true);

            // Json.NET builds a concrete list for the IEnumerable target type.
            var response = await client.PostAsync(data, "v2/supporters/search", typeof(IEnumerable<JSONSupporterProfileProperties>));

            if (response.IsSuccessStatusCode)
            {
                return (IEnumerable<JSONSupporterProfileProperties>)response.ResponseObject;
            }
            else
            {
                // A failure yields an empty list rather than null.
                return new List<JSONSupporterProfileProperties>();
            }
        }

        public async Task<JSONAuthenticationToken> PasswordResetAsync(JSONSupporterPasswordResetRequestData data)
        {
            client = new RESTClient(true);
            // logoutOnAuthFailure keeps its default, so a 401 also calls the registered logout
            // service inside PostAsync before the verification-code alert below.
            var response = await client.PostAsync(data, "v2/supporters/password-reset", typeof(JSONAuthenticationToken));

            if (response.IsSuccessStatusCode)
            {
                return (JSONAuthenticationToken)response.ResponseObject;
            }
            else if (response.StatusCode == System.Net.HttpStatusCode.Unauthorized) 
            {
                // A 401 from this request is shown to the user as a wrong verification code.
                await Application.Current.MainPage.DisplayAlert("", "That is not the correct account verification code.", "ok");
                return null;
            }
            else
            {
                await Application.Current.MainPage.DisplayAlert("", "We had some trouble setting your password. Please make sure you have provided all the required information and try again.", "ok");
                return null;
            }
        }
    }
}
