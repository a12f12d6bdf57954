/*
 * Manages the signed-in supporter's session through Xamarin.Essentials Preferences, where the keys
 * "AuthenticationToken", "CurrentSupporterId", "LastLoggedInSupporterId" and "CurrentUser" are the
 * state every method shares. Login obtains or accepts a token and stores the token and supporter
 * id. When the supporter differs from the last one to log in, it invalidates the cached data
 * sources, clears per-user settings and forces a profile reload before recording the new id.
 * RefreshCurrentUser fills the static CurrentUser either from the cached "CurrentUser" JSON or
 * from the profile endpoint, then loads supported beneficiaries. Token validation, device
 * registration and Logout read and reset the same keys.
 */
using VelveRia.Models;
using VelveRia.Data;
using Xamarin.Forms;
using Xamarin.Essentials;
using System.Threading.Tasks;
using System;
using Newtonsoft.Json;

namespace VelveRia.Services
{
    public class IdentityService
    {
        public IdentityService()
        {
        }

        /// <summary>
        /// Goes to the server when no cached "CurrentUser" JSON exists or forceRefresh is true;
        /// otherwise it rebuilds CurrentUser from the cache without a network call.
        /// </summary>
        public static async  Task RefreshCurrentUser(bool forceRefresh = false)
        {
            if (String.IsNullOrEmpty(Preferences.Get("CurrentUser", string.Empty)) | forceRefresh)
            {
                // The token this request needs is stored by Login before Login calls this method
                // with forceRefresh true.
                var client = new RESTClient(true) { HasAuthHeader = true };
                var rresponse = await client.GetAsync("/supporters/supporter", typeof(JSONSupporterProfileResponse), true);
                // On an unsuccessful response nothing is assigned or cached, so CurrentUser keeps
                // its previous values and the preference is left unchanged.
                if (rresponse.IsSuccessStatusCode)
                {
                    var r = (JSONSupporterProfileResponse)rresponse.ResponseObject;
                    CurrentUser.DisplayName = r.properties.greeting;
                    CurrentUser.SupporterId = r.supporter_id;

                    JSONCurrentUser c = new JSONCurrentUser()
                    {
                        supporter_id = r.supporter_id,
                        display_name = r.properties.greeting
                    };
                    // Storing only the id and greeting lets later calls without forceRefresh skip
                    // the profile request.
                    Preferences.Set("CurrentUser", JsonConvert.SerializeObject(c));

                    var bds = new BeneficiaryDataSource();
                    // Login has already invalidated the beneficiary cache for a new supporter, so
                    // a non-forced load still fetches fresh data in that case.
                    await bds.GetSupportedAsync(forceRefresh: false);
                }
            }
            else
            {
                // This branch runs only when the stored string is non-empty, so deserialization
                // always has input.
                var u = JsonConvert.DeserializeObject<JSONCurrentUser>(Preferences.Get("CurrentUser", string.Empty));
                CurrentUser.DisplayName = u.display_name;
                CurrentUser.SupporterId = u.supporter_id;

                var bds = new BeneficiaryDataSource();
                // Reaching this branch means forceRefresh is false, so the beneficiary load here
                // never forces a refresh.
                await bds.GetSupportedAsync(forceRefresh);
            }
        }

        /// <summary>
        /// Posts the card number and password without an auth header. It returns the token object
        /// on a successful status and null on any other status, which Login treats as a rejected
        /// login.
        /// </summary>
        public static async Task<JSONAuthenticationToken> AuthenticateUser(string username, string password)
        {
            var client = new RESTClient(hasAuthHeader: false);

            LoginCredentials credentials = new LoginCredentials()
            {
                card_number = username,
                password = password
            };

            var r = await client.PostAsync(credentials, "/supporters/auth/login", typeof(JSONAuthenticationToken), false);

            if (r.IsSuccessStatusCode)
            {
                return (JSONAuthenticationToken)r.ResponseObject;
            }
            return null;
        }

        /// <summary>
        /// A failed login blanks the stored token. Example: last supporter "A", token uid "B"
        /// resets caches and settings, refreshes the profile, then records "B". A second login as
        /// "B" skips all of that and keeps the cached data.
        /// </summary>
        public static async Task<bool> Login(string card_number, string password)
        {
            var r = await IdentityService.AuthenticateUser(card_number, password);
            if (r == null)
            {
                Preferences.Set("AuthenticationToken", string.Empty);
                return false;
            }
            Preferences.Set("AuthenticationToken", r.token);
            Preferences.Set("CurrentSupporterId", r.uid);
            if (!Preferences.Get("LastLoggedInSupporterId", string.Empty).Equals(Preferences.Get("CurrentSupporterId", string.Empty))) { 
                AccountItemDatasource.InvalidateCache();
                BeneficiaryDataSource.InvalidateCache();
                CardItemDataSource.InvalidateCache();
                LinkedCardItemDataSource.InvalidateCache();
                NotificationDataSource.InvalidateCache();
                TransactionItemDataSource.InvalidateCache();
                IdentityService.ClearLocalAppSettings();
                await IdentityService.RefreshCurrentUser(true);
                // This is recorded only after the refresh finishes, so if the refresh throws, the
                // next login still sees a different supporter and repeats the reset.
                Preferences.Set("LastLoggedInSupporterId", Preferences.Get("CurrentSupporterId", string.Empty));
            }

            return true;
        }

        /// <summary>
        /// Same supporter-change handling as the credential login, for a token obtained elsewhere;
        /// there is no failure path and it returns true.
        /// </summary>
        public static async Task<bool> Login(JSONAuthenticationToken t)
        {
            Preferences.Set("AuthenticationToken", t.token);
            Preferences.Set("CurrentSupporterId", t.uid);
            if (!Preferences.Get("LastLoggedInSupporterId", string.Empty).Equals(Preferences.Get("CurrentSupporterId", string.Empty)))
            {
                AccountItemDatasource.InvalidateCache();
                BeneficiaryDataSource.InvalidateCache();
                CardItemDataSource.InvalidateCache();
                LinkedCardItemDataSource.InvalidateCache();
                NotificationDataSource.InvalidateCache();
                TransactionItemDataSource.InvalidateCache();
                IdentityService.ClearLocalAppSettings();
                await IdentityService.RefreshCurrentUser(true);
                Preferences.Set("LastLoggedInSupporterId", Preferences.Get("CurrentSupporterId", string.Empty));
            }

            return true;
        }

        /// <summary>
        /// An empty or whitespace token returns false with no request. A bad-credentials or
        /// invalid-token result also returns false. Any other failure throws, so callers can tell a
        /// signed-out user from an unreachable server.
        /// </summary>
        public static async Task<bool> ValidateAuthenticationToken()
        {
            var t = Preferences.Get("AuthenticationToken", string.Empty);

            if(string.IsNullOrWhiteSpace(t))
            {
                return false;
            }
            else
            {
                // No auth header is sent because the token travels in the request path.
                var client = new RESTClient(true) { HasAuthHeader = false };
                var r = await client.GetAsync("tokens/token/validate/" + t, typeof(string), true);

                if (r.IsSuccessStatusCode)
                {
                    return true;
                }
                else
                {
                    if (r.RESTResultType == RESTResultTypes.BadCredentials || r.RESTResultType==RESTResultTypes.InvalidToken)
                    {
                        return false;
                    }
                    else
                    {
                        throw new Exception(("Could not connect"));
                    }
                }
            }
        }

        /// <summary>
        /// Resets per-user choices so a newly logged-in supporter does not inherit the previous
        /// one's card peek setting and default card.
        /// </summary>
        public static void ClearLocalAppSettings()
        {
            Preferences.Set("IsCardPeekEnabled", false);
            Preferences.Set("DefaultCard", string.Empty);
        }

        /// <summary>
        /// Does nothing without a stored supporter id, or when neither a stored nor a new FCM token
        /// exists.
        /// </summary>
        public static async Task RegisterDevice(string newToken = null)
        {
            if (!String.IsNullOrEmpty(Preferences.Get("CurrentSupporterId", string.Empty)))
            {
                //We only want to do this when we have a current FCM token and supporter id.
                //We want to update registration if user logs in/out or if the FCM token changes.

                var currentToken = Preferences.Get("CurrentFCMToken", string.Empty);
                //There are two cases - occasionaly there is no current token, and instead we only have a newToken -- we use the new token
                if (string.IsNullOrEmpty(currentToken) && string.IsNullOrEmpty(newToken))
                {
                    return;
                }
                else
                {
                    // Example: with stored "X" and no newToken, it sends registration "X" with no
                    // old id. With stored "X" and newToken "Y", it sends old "X" and new "Y", and
                    // stores "Y".
                    if (string.IsNullOrEmpty(newToken))
                    {
                        newToken = currentToken;
                        currentToken = null;
                    }
                    else { 
                        //If we have a new token then store it for the future.
                        Preferences.Set("CurrentFCMToken", newToken);
                    }
                }
                JSONRegisterDeviceRequestData j = new JSONRegisterDeviceRequestData()
                {
                    old_registration_id = currentToken,
                    registration_id = newToken,
                    supporter_id = Preferences.Get("CurrentSupporterId", string.Empty),
                    device = Xamarin.Essentials.DeviceInfo.Name ?? (Xamarin.Essentials.DeviceInfo.Manufacturer + " " + Xamarin.Essentials.DeviceInfo.Model)                
                };

                var client = new SupporterDataSource();
                var r = await client.RegisterDeviceAsync(j);
                if (r != null)
                {
                    // The registered flag becomes true only when the response carries a non-empty
                    // FCM registration id; Logout resets it.
                    if (!String.IsNullOrEmpty(r.registration.fcm_registration_id))
                    {
                        Preferences.Set("IsDeviceRegistered", true);
                    }
                }
            }
        }

        /// <summary>
        /// Leaves "LastLoggedInSupporterId", the cached "CurrentUser" and the FCM token in place,
        /// so logging back in as the same supporter keeps cached data. It returns true.
        /// </summary>
        public static bool Logout()
        {
            Preferences.Set("AuthenticationToken", string.Empty);
            Preferences.Set("CurrentSupporterId", string.Empty);
            Preferences.Set("IsDeviceRegistered", false);
            return true;
        }

        public static string GetAuthenticationToken()
        {
            return Preferences.Get("AuthenticationToken", string.Empty);
        }

        public static void SetAuthenticationToken(string token)
        {
            Preferences.Set("AuthenticationToken", token);
        }

        /// <summary>
        /// Returns false only when a response arrives with check false; a null response counts as
        /// preferences being set.
        /// </summary>
        public static async Task<bool> IsCommsPreferencesSet()
        {
            var client = new SupporterDataSource();
            var r = await client.GetChannelCheckAsync();
            if (r!=null)
            {
                if (r.check)
                {
                    return true;
                }
                return false;
            }
            return true;
        }
    }

    /// <summary>
    /// Shape serialized into the "CurrentUser" preference by RefreshCurrentUser and read back on
    /// later calls.
    /// </summary>
    public class JSONCurrentUser
    {
        public string supporter_id { get; set; }
        public string display_name { get; set; }
    }
}
