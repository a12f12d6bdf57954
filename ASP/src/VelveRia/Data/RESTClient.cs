/*
 * Sends JSON POST and GET requests to the API at APIHost through one HttpClient per RESTClient,
 * and reports each outcome as a RESTResponse. The constructor fixes the timeout, the buffer limit
 * and the default headers, and HasAuthHeader adds or drops a bearer Authorization header built
 * from IdentityService's token. PostAsync and GetAsync follow the same path: check
 * Statics.HasConnection, resolve the URL against APIHost, try up to five times with 250 ms pauses,
 * map the HTTP status to a RESTResultTypes value, then hold the caller until the
 * SetMinResponseTime floor has passed. An Unauthorized answer can log the user out through a
 * DependencyService-provided ILogoutDependancyService and return at once.
 */
using VelveRia.Models;
using VelveRia.Services;
using Newtonsoft.Json;
using System;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Text;
using System.Threading.Tasks;
using Xamarin.Forms;

namespace VelveRia.Data
{
    /// <summary>
    /// PostAsync and GetAsync fill in this result holder step by step. StatusCode stays null when
    /// no HTTP answer arrived at all, for example when there is no connection or when every send
    /// threw.
    /// </summary>
    public class RESTResponse
    {
        string _ResponseData;
        public string ResponseData
        {
            get { return _ResponseData; }
            set { _ResponseData = value; }
        }

        System.Net.HttpStatusCode? _StatusCode;
        public System.Net.HttpStatusCode? StatusCode
        {
            get { return _StatusCode; }
            set
            {
                _StatusCode = value;
            }
        }

        object _ResponseObject;
        public object ResponseObject
        {
            get { return _ResponseObject; }
            set { _ResponseObject = value; }
        }

        bool _IsSuccessStatusCode;
        public bool IsSuccessStatusCode
        {
            get { return _IsSuccessStatusCode; }
            set { _IsSuccessStatusCode = value; }
        }

        RESTResultTypes _RESTResultType;
        public RESTResultTypes RESTResultType
        {
            get { return _RESTResultType; }
            set { _RESTResultType = value; }
        }

        /// <summary>
        /// The defaults describe a request that got nothing back, so callers that test only
        /// IsSuccessStatusCode treat the no-connection and exception paths as failures.
        /// </summary>
        public RESTResponse()
        {
            ResponseData = null;
            _StatusCode = null;
            _ResponseObject = null;
            _IsSuccessStatusCode = false;
            _RESTResultType = RESTResultTypes.None;
        }
    }

    public class RESTClient
    {
        // The API's base address (lower case, ending in '/'); the platform head sets the one it talks to.
        public static string APIHost = "https://api.supporters.example/";

        /// <summary>
        /// Every request and the HasAuthHeader setter work on this client's DefaultRequestHeaders,
        /// so a header change applies to all later calls on this instance.
        /// </summary>
        HttpClient client { get; set; }

        bool _hasAuthheader;
        public bool HasAuthHeader
        {
            get
            {
                return _hasAuthheader;
            }
            // Headers change only on a real transition. Setting true while already true keeps the
            // old Authorization value, so a newer token is used only after the header is turned
            // off and on again or a new RESTClient is made.
            set
            {
                if (value)
                {
                    if (!_hasAuthheader)
                    {
                        // The token is read once, at the moment the header is added.
                        client.DefaultRequestHeaders.TryAddWithoutValidation("Authorization", "Bearer " + IdentityService.GetAuthenticationToken());
                    }
                }
                else
                {
                    if (_hasAuthheader)
                    {
                        client.DefaultRequestHeaders.Remove("Authorization");
                    }
                }

                _hasAuthheader = value;
            }
        }

        // Minimum response time in milliseconds
        long _MinResponseTime;

        public RESTClient(bool hasAuthHeader = true)
        {
            client = new HttpClient();
            // Each send has a ten-second limit, and a timeout throws and counts as one failed
            // attempt. A server that never answers therefore costs about 5 × 10 s + 4 × 250 ms =
            // 51 s before the call gives up.
            client.Timeout = new TimeSpan(0, 0, 10);
            // A response body over 256,000 bytes cannot be buffered and makes the send fail, which
            // the retry loops handle like any other exception.
            client.MaxResponseContentBufferSize = 256000;
            
            client.DefaultRequestHeaders.Accept.Clear();
            // Sent with every request made through this client.
            client.DefaultRequestHeaders.Add("X-Api-Key", "YOUR_API_KEY"); // API Key

            // This must come after the HttpClient is created, because the setter writes to
            // client.DefaultRequestHeaders.
            HasAuthHeader = hasAuthHeader;
            
            client.DefaultRequestHeaders.Accept.Add(new MediaTypeWithQualityHeaderValue("application/json"));
        }

        /// <summary>
        /// Sets a floor, in milliseconds, on how long PostAsync and GetAsync take to return,
        /// measured from the start of the call; 0 or less turns it off. Example: with 500 and an
        /// answer after 120 ms, the caller waits about 380 ms more, in 10 ms steps.
        /// </summary>
        public void SetMinResponseTime(long millis)
        {
            _MinResponseTime = millis;
        }

        /// <summary>
        /// Returns the same HttpClient these methods use, so settings or headers changed through it
        /// affect every later request of this RESTClient.
        /// </summary>
        public HttpClient InnerClient
        {
            get { return client; }
        }

        /// <summary>
        /// Leaves getResponseData false. On a failed status ResponseData is still filled, and only
        /// ResponseObject is left unset.
        /// </summary>
        public async Task<RESTResponse> PostAsync(object item, string restUrl, Type objType, bool logoutOnAuthFailure = true)
        {
            return await PostAsync(item, restUrl, objType, false, logoutOnAuthFailure);
        }

        public async Task<RESTResponse> PostAsync(object item, string restUrl, Type objType, bool getResponseData, bool logoutOnAuthFailure = true)
        {
            var attempts = 0;

            // The start time for the minimum-response-time wait, which covers all attempts and
            // pauses, not only the final send.
            long requestStartTicks = DateTime.Now.Ticks;

            RESTResponse restResponse = new RESTResponse();

            if (Statics.HasConnection)
            {
                Uri uri;
                
                // A path is appended to APIHost unless its lower-cased form already starts with
                // APIHost, in which case it is used as given. Example: "supporters/account"
                // becomes APIHost + "supporters/account".
                if (!restUrl.ToLower().StartsWith(APIHost))
                {                     
                    uri = new Uri(APIHost + restUrl);
                }
                else
                {
                    uri = new Uri(restUrl);
                }
                
                string data = "";

                // A string item is sent as it is, as ready-made JSON. Any other object is
                // serialized with Json.NET, and null sends an empty body.
                if (item != null)
                {
                    if (item.GetType() == typeof(string))
                    {
                        data = (string)item;
                    }
                    else
                    {
                        data = JsonConvert.SerializeObject(item);
                    }
                }

                bool done = false;

                // done ends the loop once the server has answered, and attempts counts the sends.
                while (attempts < 5) // Retry up to 5 times
                {
                    if (done) 
                    {
                        break;
                    }

                    try
                    {
                        // The using block disposes each response once its status and body have
                        // been copied into restResponse.
                        using (var clientResponse = await client.PostAsync(uri, new StringContent(data, Encoding.UTF8, "application/json")))
                        {
                            restResponse.StatusCode = clientResponse.StatusCode;
                            restResponse.IsSuccessStatusCode = clientResponse.IsSuccessStatusCode;

                            if (clientResponse.IsSuccessStatusCode)
                            {
                                restResponse.RESTResultType = RESTResultTypes.OK;
                                restResponse.ResponseData = await clientResponse.Content.ReadAsStringAsync();

                                // For objType string the raw body becomes the object; any other
                                // type is parsed by Json.NET. A parse failure throws into the
                                // catch below, which sends the POST again.
                                if (objType != typeof(string))
                                {
                                    restResponse.ResponseObject = JsonConvert.DeserializeObject(restResponse.ResponseData, objType);
                                }
                                else
                                {
                                    restResponse.ResponseObject = restResponse.ResponseData;
                                }

                                // A success returns from inside the loop after the minimum-time
                                // wait, so it skips the pause below.
                                done = true;
                                long currentTicks = DateTime.Now.Ticks;

                                if (_MinResponseTime > 0)
                                {
                                    while (TimeSpan.FromTicks(currentTicks - requestStartTicks).TotalMilliseconds < _MinResponseTime)
                                    {
                                        await Task.Delay(10);
                                        currentTicks = DateTime.Now.Ticks;
                                    }
                                }

                                return restResponse;
                            }
                            else
                            {
                                // Process response data only if we need some of it
                                // (sometimes we just check that status was OK or not
                                // and the response data is large and wastes memory and time)
                                restResponse.ResponseData = await clientResponse.Content.ReadAsStringAsync();

                                // With getResponseData the error body is also converted into
                                // ResponseObject; without it, ResponseObject stays null.
                                if (getResponseData)
                                {
                                    restResponse.ResponseData = await clientResponse.Content.ReadAsStringAsync();

                                    if (objType != typeof(string))
                                    {
                                        restResponse.ResponseObject = JsonConvert.DeserializeObject(restResponse.ResponseData, objType);
                                    }
                                    else
                                    {
                                        restResponse.ResponseObject = restResponse.ResponseData;
                                    }
                                }

                                switch (clientResponse.StatusCode)
                                {
                                    // A 401 maps to InvalidToken when this client sends an
                                    // Authorization header, and to BadCredentials when it does
                                    // not.
                                    case System.Net.HttpStatusCode.Unauthorized:
                                        if (HasAuthHeader)
                                        {
                                            restResponse.RESTResultType = RESTResultTypes.InvalidToken;
                                        }
                                        else
                                        {
                                            restResponse.RESTResultType = RESTResultTypes.BadCredentials;
                                        }
                                        // When logoutOnAuthFailure is set, the logout service is
                                        // called if one is registered, and the response is
                                        // returned at once without the minimum-time wait.
                                        if (logoutOnAuthFailure)
                                        {
                                            DependencyService.Get<ILogoutDependancyService>()?.LogoutAndClose();
                                            return restResponse;
                                        }
                                        break;
                                    // Both 400 and 404 map to Refused; any status without its own
                                    // case maps to Error.
                                    case System.Net.HttpStatusCode.BadRequest:
                                        restResponse.RESTResultType = RESTResultTypes.Refused;
                                        break;
                                    case System.Net.HttpStatusCode.InternalServerError:
                                        restResponse.RESTResultType = RESTResultTypes.InternalServerError;
                                        break;
                                    case System.Net.HttpStatusCode.NotFound:
                                        restResponse.RESTResultType = RESTResultTypes.Refused;
                                        break;
                                    default:
                                        restResponse.RESTResultType = RESTResultTypes.Error;
                                        break;
                                }
                                // The server has answered, so the request is not sent again.
                                done = true;
                            }
                        }
                    }
                    catch (Exception ex)
                    {
                        
                        // Exceptions from the send, the read or the JSON parse (including the
                        // timeout and CancelPendingRequests) are retried. On the fifth attempt the
                        // result becomes Error and attempts is set to 5, which the increment below
                        // turns into 6, ending the loop.
                        if (attempts == 4)
                        {
                            restResponse.RESTResultType = RESTResultTypes.Error;
                            attempts = 5;
                        }
                    }

                    // The 250 ms pause follows each of the first four attempts. That includes a
                    // failed-status answer whose loop is about to stop on done, but not the fifth
                    // attempt.
                    if (attempts < 4)
                    {
                        await Task.Delay(250);
                    }

                    attempts++;
                }

                // A fallback so that a connected request never finishes reporting None.
                if (restResponse.RESTResultType == RESTResultTypes.None)
                {
                    restResponse.RESTResultType = RESTResultTypes.Error;
                }
            }
            else
            {
                // Offline callers get NoConnection and a fresh objType instance made with its
                // parameterless constructor, so a cast of ResponseObject sees a default object
                // rather than null; for string it stays null.
                restResponse.RESTResultType = RESTResultTypes.NoConnection;

                if (objType != typeof(string))
                {
                    restResponse.ResponseObject = Activator.CreateInstance(objType);
                }
            }


            {
                // The same floor applies to every path that reaches this point: a failed status,
                // exhausted retries and no connection.
                long currentTicks = DateTime.Now.Ticks;

                if (_MinResponseTime > 0)
                {
                    while (TimeSpan.FromTicks(currentTicks - requestStartTicks).TotalMilliseconds < _MinResponseTime)
                    {
                        await Task.Delay(10);
                        currentTicks = DateTime.Now.Ticks;
                    }
                }
            }

            return restResponse;
        }

        /// <summary>
        /// Sends a GET using the same URL handling, attempt count, pauses and status mapping as
        /// PostAsync; unlike a POST, a GET is sent again after a non-success status too.
        /// </summary>
        public async Task<RESTResponse> GetAsync(string restUrl, Type objType, bool logoutOnAuthFailure = true)
        {
            var attempts = 0;
            bool done = false;

            long requestStartTicks = DateTime.Now.Ticks;

            RESTResponse restResponse = new RESTResponse();

            if (Statics.HasConnection)
            {
                Uri uri;

                if (!restUrl.ToLower().StartsWith(APIHost))
                {
                    uri = new Uri(APIHost + restUrl);
                }
                else
                {
                    uri = new Uri(restUrl);
                }

                // Unlike PostAsync there is no done flag. A failed status falls through to the
                // pause and the next attempt, so up to five GETs are sent.
                while (attempts < 5)
                {
                    try
                    {
                        using (var clientResponse = await client.GetAsync(uri))
                        {
                            restResponse.StatusCode = clientResponse.StatusCode;
                            restResponse.IsSuccessStatusCode = clientResponse.IsSuccessStatusCode;

                            if (clientResponse.IsSuccessStatusCode)
                            {
                                restResponse.RESTResultType = RESTResultTypes.OK;

                                restResponse.ResponseData = await clientResponse.Content.ReadAsStringAsync();

                                if (objType != typeof(string))
                                {
                                    restResponse.ResponseObject = JsonConvert.DeserializeObject(restResponse.ResponseData, objType);
                                }
                                else
                                {
                                    restResponse.ResponseObject = restResponse.ResponseData;
                                }

                                // Setting attempts to 4 makes the increment below end the loop
                                // with no pause.
                                attempts = 4;
                            }
                            else
                            {
                                // Each failed answer overwrites the result type, so after retries
                                // the last status decides the type before the remapping below.
                                switch (clientResponse.StatusCode)
                                {
                                    case System.Net.HttpStatusCode.Unauthorized:
                                        if (HasAuthHeader)
                                        {
                                            restResponse.RESTResultType = RESTResultTypes.InvalidToken;
                                        }
                                        else
                                        {
                                            restResponse.RESTResultType = RESTResultTypes.BadCredentials;
                                        }
                                        // When logoutOnAuthFailure is set, the logout service is
                                        // called and the response returned at once, skipping both
                                        // the retries and the minimum-time wait.
                                        if (logoutOnAuthFailure)
                                        {
                                            DependencyService.Get<ILogoutDependancyService>()?.LogoutAndClose();
                                            return restResponse;
                                        }
                                        break;
                                    case System.Net.HttpStatusCode.BadRequest:
                                        restResponse.RESTResultType = RESTResultTypes.Refused;
                                        break;
                                    case System.Net.HttpStatusCode.NotFound:
                                        restResponse.RESTResultType = RESTResultTypes.Refused;
                                        break;
                                    case System.Net.HttpStatusCode.InternalServerError:
                                        restResponse.RESTResultType = RESTResultTypes.InternalServerError;
                                        break;
                                    default:
                                        restResponse.RESTResultType = RESTResultTypes.Error;
                                        break;
                                }
                            }
                        }
                    }
                    catch(Exception ex)
                    {
                        // Handles failures the same way as PostAsync: the fifth attempt sets Error
                        // and pushes attempts to 5, which becomes 6 after the increment.
                        if (attempts == 4)
                        {
                            restResponse.RESTResultType = RESTResultTypes.Error;
                            attempts = 5;
                        }
                    }

                    if (attempts < 4)
                    {
                        await Task.Delay(250);
                    }

                    attempts++;
                }

                // Five failed statuses leave attempts at 5, so the mapped type is replaced by
                // ErrorShowMessage. A throw on the fifth attempt leaves attempts at 6 and keeps
                // Error. StatusCode keeps the last status received, if any.
                if (restResponse.RESTResultType != RESTResultTypes.OK)
                {
                    if (attempts != 6)
                    {
                        restResponse.RESTResultType = RESTResultTypes.ErrorShowMessage;
                    }
                }
            }
            else
            {
                // Offline callers get NoConnection and, for a non-string objType, a default
                // instance rather than null.
                restResponse.RESTResultType = RESTResultTypes.NoConnection;

                if (objType != typeof(string))
                {
                    restResponse.ResponseObject = Activator.CreateInstance(objType);
                }
            }

            {
                // Applies the minimum-response-time floor to failures and to the offline path as
                // well.
                long currentTicks = DateTime.Now.Ticks;

                if (_MinResponseTime > 0)
                {
                    while (TimeSpan.FromTicks(currentTicks - requestStartTicks).TotalMilliseconds < _MinResponseTime)
                    {
                        await Task.Delay(10);
                        currentTicks = DateTime.Now.Ticks;
                    }
                }
            }

            return restResponse;
        }

        /// <summary>
        /// Cancels the requests in flight on the shared HttpClient. An awaiting PostAsync or
        /// GetAsync sees the cancellation as an exception and, unless it was on its last attempt,
        /// sends again after the pause.
        /// </summary>
        public void CancelPendingRequests()
        {
            if (client != null)
            {
                client.CancelPendingRequests();
            }
        }
    }
}
