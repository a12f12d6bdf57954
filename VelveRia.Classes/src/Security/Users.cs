/*
 * Extends the ASP.NET membership user with three extra string values: a user ID, a user profile ID
 * and a school ID. The constructor passes the standard membership fields to the base class
 * unchanged and keeps the three extras in plain read-write properties.
 */
namespace VelveRia.Classes.Security
{
    using System;
    using System.Web.Security;

    public class Users : MembershipUser
    {
        private string _schoolID;
        private string userid;
        private string userProfile;

        /// <summary>
        /// The last three arguments go to UserID, UserProfile and SchoolID, in that order. The
        /// setters do no checking, so null or empty values are kept as given.
        /// </summary>
        public Users(string providername, string username, object providerUserKey, string email, string passwordQuestion, string comment, bool isApproved, bool isLockedOut, DateTime creationDate, DateTime lastLoginDate, DateTime lastActivityDate, DateTime lastPasswordChangedDate, DateTime lastLockedOutDate, string UserId, string UserProfileID, string schoolID) : base(providername, username, providerUserKey, email, passwordQuestion, comment, isApproved, isLockedOut, creationDate, lastLoginDate, lastActivityDate, lastPasswordChangedDate, lastLockedOutDate)
        {
            this.UserID = UserId;
            this.UserProfile = UserProfileID;
            this.SchoolID = schoolID;
        }

        public string SchoolID
        {
            get
            {
                return this._schoolID;
            }
            set
            {
                this._schoolID = value;
            }
        }

        public string UserID
        {
            get
            {
                return this.userid;
            }
            set
            {
                this.userid = value;
            }
        }

        public string UserProfile
        {
            get
            {
                return this.userProfile;
            }
            set
            {
                this.userProfile = value;
            }
        }
    }
}
