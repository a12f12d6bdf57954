using Android.App;
using VelveRia.Droid.Services;
using VelveRia.Services;
using Xamarin.Forms;

[assembly: Dependency(typeof(LogoutDependancyService))]
namespace VelveRia.Droid.Services
{
    /// <summary>
    /// RESTClient calls this when the API refuses the token: the supporter is signed out as the
    /// app's own logout does, then the app's activities close.
    /// </summary>
    public class LogoutDependancyService : ILogoutDependancyService
    {
        public void LogoutAndClose()
        {
            IdentityService.Logout();
            ((Activity)Forms.Context).FinishAffinity();
        }
    }
}
