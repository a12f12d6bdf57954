/*
 * Wraps a user name string, taken from the current HTTP request's identity or supplied by the
 * caller, and exposes a school ID and full name looked up from it on each property read. The
 * static factories each return a list holding a single instance.
 */
using System.Collections.Generic;
using System.Web;
using VelveRia.Classes.Security;
using VelveRia.Classes.Data.School;

namespace VelveRia.Classes.Utilities
{
    public class GetUser
    {
        private string _currentuser;
        private string _userprofile;
        private string _schoolID;
        private string _username;
        private string _param;
        public GetUser() 
        { 
            // HttpContext.Current is null outside a request, so this constructor then throws
            // NullReferenceException.
            HttpContext context = HttpContext.Current; 
            GetCurrent = context.User.Identity.Name.ToString(); 
        }

        public GetUser(HttpContext context) { GetCurrent = context.User.Identity.Name.ToString(); }

        public GetUser(string picID) { GetCurrent = picID; }
        /// <summary>
        /// Wraps the current request's user in a one-element list.
        /// </summary>
        public static List<GetUser> GetCurrentUser()
        {
            List<GetUser> ar = new List<GetUser>();
            GetUser se = new GetUser(System.Web.HttpContext.Current);
            ar.Add(se);
            return ar;
        }
        /// <summary>
        /// The picID value is stored as GetCurrent, just as a user name would be.
        /// </summary>
        public static List<GetUser> GetCurrentPic(string picID)
        {
            List<GetUser> ar = new List<GetUser>();
            GetUser se = new GetUser(picID);
            ar.Add(se);
            return ar;
        }
	    /// <summary>
	    /// The value goes into Parameter, which the member page binds.
	    /// </summary>
	    public static List<GetUser> GetParameter(string parameter)
        {
            List<GetUser> ar = new List<GetUser>();
            GetUser se = new GetUser(parameter);
            se.Parameter = parameter;
            ar.Add(se);
            return ar;
        }
        public string GetCurrent
        {
            get { return _currentuser; }  set { _currentuser = value; } }
        public string GetProfile {  get { return _userprofile; } set { _userprofile = value; } }
        public string Parameter {  get { return _param; } set { _param = value; } }
        public string SchoolID
        {
            // Each read calls Users.Get with GetCurrent, so every access is a fresh lookup, and
            // _schoolID is overwritten each time rather than reused.
            get { Data.School.Users UserDetails = Data.School.Users.Get(GetCurrent);    _schoolID = UserDetails.SchoolID;    return _schoolID; }    
        }
        /// <summary>
        /// The getter fetches the full name through SysUsers.GetFullname with GetCurrent on every
        /// read.
        /// </summary>
        public string GetUserName    { get { SysUsers sysUsers = new SysUsers();  return sysUsers.GetFullname(GetCurrent); } set { _username = value; } }
    }
}
