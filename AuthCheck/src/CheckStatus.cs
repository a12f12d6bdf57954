using System;
using System.Web;

namespace AuthCheck
{
    /// <summary>
    /// The authentication serice that checks to see if the user is allowed and then checks password to see if it is cool. 
    /// </summary>
    public class CheckStatus
    {
        /// <summary>
        /// The password.
        /// </summary>
        private string _pass;
        /// <summary>
        /// The username.
        /// </summary>
        private string _user;
        /// <summary>
        /// Name of the application
        /// </summary>
        private string _appName;
        /// <summary>
        /// Initializes a new instance of the class.
        /// </summary>
        public CheckStatus()
        {
            //Empty 
        }
        /// <summary>
        /// Gets or sets _pass.
        /// </summary>
        public string Pass
        {
            get
            {
                return _pass;
            }
            set
            {
                _pass = value;
            }
        }
        /// <summary>
        /// gets or sets _user.
        /// </summary>
        public string User
        {
            get
            {
                return _user;
            }
            set
            {
                _user = value;
            }
        }
        /// <summary>
        /// The second half of the password.
        /// </summary>
        private string passContinue
        {
            get
            {
                return "@company.example";
            }
        }
        /// <summary>
        /// Gets or sets _appName.
        /// </summary>
        public string AppName
        {
            get
            {
                return _appName;
            }
            set
            {
                _appName = value;
            }
        }
        /// <summary>
        /// Gets whether the user sent is allowed to login.
        /// </summary>
        public Boolean isUserAllowed
        {
            get
            {
                return this.User == this.AppName;
            }
        }
        /// <summary>
        /// Gets whether the pass sent is the correct password.
        /// </summary>
        public Boolean isPassCool 
        {
            get
            {
                if (!this.isUserAllowed) { return false; }

                return Pass == AppName + passContinue;
            }
        }
        /// <summary>
        /// Takes care of adding the authentication cookie to the page and setting the ticket align.
        /// </summary>
        public void authWeb()
        {
            System.Web.Security.FormsAuthentication.Initialize();

            String userData = "Admin";

            System.Web.Security.FormsAuthenticationTicket ticket = new System.Web.Security.FormsAuthenticationTicket(1, this.User, System.DateTime.Now,
                System.DateTime.Now.AddMinutes(60), false, userData, System.Web.Security.FormsAuthentication.FormsCookiePath);

            System.Web.UI.Page currentPage = System.Web.HttpContext.Current.CurrentHandler as System.Web.UI.Page;
            currentPage.Response.Cookies.Add(
                new HttpCookie(System.Web.Security.FormsAuthentication.FormsCookieName, System.Web.Security.FormsAuthentication.Encrypt(ticket)));
        }
    }
}
