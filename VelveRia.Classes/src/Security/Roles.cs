/*
 * Serves ASP.NET role checks from the school data, treating each Profiles record as a role named
 * by its ProfileID and the ProfileID on a user's Users record as that user's one role. Role names
 * are turned into profile IDs by getProfileID, which searches Profiles and takes the first match;
 * RoleExists, IsUserInRole, GetUsersInRole, FindUsersInRole and DeleteRole all go through it.
 * Failed lookups either pass to the caller or, in RoleExists, IsUserInRole, GetRolesForUser and
 * DeleteRole, are caught and turned into false or an empty array.
 */
using System;
using System.Configuration.Provider;
using System.Web;
using System.Web.Security;
using System.Web.Configuration;

namespace VelveRia.Classes.Security
{
    /// <summary>
    /// Holds no state beyond the application name; every call reads the database afresh through the
    /// Profiles and Users classes.
    /// </summary>
    public sealed class Roles : System.Web.Security.RoleProvider
    {
        public override void AddUsersToRoles(string[] usernames, string[] roleNames)
        {
            // All role names are checked before any user, so an unknown role throws
            // ProviderException before a user name is looked at.
            foreach (string roleName in roleNames)
            {
                if (!RoleExists(roleName))
                {
                    throw new ProviderException("Role name not found.");
                }
            }

            foreach (string username in usernames)
            {
                if (username.Contains(","))
                {
                    throw new ArgumentException("User names cannot contain commas.");
                }

                foreach (string roleName in roleNames)
                {
                    IsUserInRole(username, roleName);
                }
            }

        }

        private string pApplicationName;

        public override string ApplicationName
        {
            get { return pApplicationName; }
            set { pApplicationName = value; }
        }


        public override void CreateRole(string roleName)
        {
            // Rejects names with commas, then names that RoleExists already finds, before anything
            // is written.
            if (roleName.Contains(","))
            {
                throw new ArgumentException("Role names cannot contain commas.");
            }

            if (RoleExists(roleName))
            {
                throw new ProviderException("Role name already exists.");
            }

            // A role is stored as a new Profiles row whose ProfileID is the role name, marked
            // SeenByAdmin.
            VelveRia.Classes.Data.School.Profiles profile = new VelveRia.Classes.Data.School.Profiles();
            
            profile.ProfileID = roleName;
            profile.SeenByAdmin = true;
            profile.ProfileID = roleName;
            // Insert failures are passed on, so a role that fails to save gives an error to the
            // caller.
            try
            {
                profile.Insert();
            }
            catch
            {
                throw;
            }
        }

     

        public override bool DeleteRole(string roleName, bool throwOnPopulatedRole)
        {
            if (!RoleExists(roleName))
            {
                throw new ProviderException("Role does not exist.");
            }

            // With throwOnPopulatedRole set, a role that any user still has keeps its profile and
            // ProviderException is thrown; otherwise the profile is deleted even if users still
            // point at it.
            if (throwOnPopulatedRole)
            {
                if (GetUsersInRole(roleName).Length > 0)
                {
                    throw new ProviderException("Cannot delete a populated role.");
                }
            }

            // Resolved before the try, so a failure here reaches the caller; failures in Get or
            // Delete instead give false.
            string profileID = getProfileID(roleName);
            try
            {
                VelveRia.Classes.Data.School.Profiles profile;
                profile = VelveRia.Classes.Data.School.Profiles.Get(profileID);
                profile.Delete();
                
                return true;
            }
            catch
            {
                return false;
            }
        }

   

        public override string[] FindUsersInRole(string roleName, string usernameToMatch)
        {
            string profileID = getProfileID(roleName);
            // Search filter built from the role's profile ID plus the given user name; how UserID
            // is matched depends on Users.Search.
            VelveRia.Classes.Data.School.Users user = new VelveRia.Classes.Data.School.Users();
            user.ProfileID = profileID;
            user.UserID = usernameToMatch;
            VelveRia.Classes.Data.School.Users[] u = VelveRia.Classes.Data.School.Users.Search(user);
            // Copies just the UserID of each result, keeping the search order.
            string[] usernames = new string[u.Length];
            for (int i = 0; i < u.Length; i++)
            {
                usernames[i] = u[i].UserID;
            }
            return usernames;
        }

     

        public override string[] GetAllRoles()
        {

            // Unfiltered search, so each Profiles record returned yields one role name.
            VelveRia.Classes.Data.School.Profiles[] profiles = VelveRia.Classes.Data.School.Profiles.Search();
            string[] rolenames = new string[profiles.Length];
            for (int i = 0; i < profiles.Length; i++)
            {
                rolenames[i] = profiles[i].ProfileID;
            }
            return rolenames;
        }

     

        public override string[] GetRolesForUser(string username)
        {
            try
            {
                // The array holds one entry, the ProfileID on the user's record; an unknown user
                // or failed lookup gives an empty array rather than an exception.
                VelveRia.Classes.Data.School.Users user = VelveRia.Classes.Data.School.Users.Get(username);
                return new string[] { user.ProfileID };
            }
            catch
            {
                return new string[0];
            }
        }

     

        public override string[] GetUsersInRole(string roleName)
        {
            // Lists every user whose ProfileID equals the resolved profile ID; DeleteRole relies
            // on its length to detect a populated role.
            string profileID = getProfileID(roleName);
            VelveRia.Classes.Data.School.Users user = new VelveRia.Classes.Data.School.Users();
            user.ProfileID = profileID;
            VelveRia.Classes.Data.School.Users[] u = VelveRia.Classes.Data.School.Users.Search(user);
            string[] usernames = new string[u.Length];
            for (int i = 0; i < u.Length; i++)
            {
                usernames[i] = u[i].UserID;
            }
            return usernames;
        }

       

        public override bool IsUserInRole(string username, string roleName)
        {
            // Resolved outside the try, so a role name that getProfileID cannot resolve throws to
            // the caller, while a user who cannot be fetched just gives false.
            string profileID = getProfileID(roleName);
            try
            {
                VelveRia.Classes.Data.School.Users user = VelveRia.Classes.Data.School.Users.Get(username);
                // Exact, case-sensitive comparison: if role "Teacher" resolves to profile ID
                // "Teacher", a user whose ProfileID is "teacher" is not in the role.
                if (user.ProfileID == profileID) return true;
                else return false;
            }
            catch
            {
                return false;
            }
        }

     

        public override void RemoveUsersFromRoles(string[] usernames, string[] roleNames)
        {
            // As in AddUsersToRoles, every role is checked to exist before any user is considered.
            foreach (string roleName in roleNames)
            {
                if (!RoleExists(roleName))
                {
                    throw new ProviderException("Role name not found.");
                }
            }

            foreach (string username in usernames)
            {
                foreach (string roleName in roleNames)
                {
                    // Throws ProviderException at the first user and role pair that does not
                    // match.
                    if (!IsUserInRole(username, roleName))
                    {
                        throw new ProviderException("User is not in role.");
                    }
                }
            }
        }

       

        /// <summary>
        /// getProfileID runs inside the try, so a role name with no matching profile returns
        /// false here.
        /// </summary>
        public override bool RoleExists(string roleName)
        {
            try
            {
                string profileID=getProfileID(roleName);
                // Only whether Get throws decides the result; the returned profile is not read.
                VelveRia.Classes.Data.School.Profiles profile = VelveRia.Classes.Data.School.Profiles.Get(profileID);

                return true;
            }
            catch
            {
                return false;
            }
            
        }

        /// <summary>
        /// Searches Profiles with ProfileID set to the role name and returns the ProfileID of the
        /// first result, so if two profiles come back the first one's ID is used. An empty result
        /// makes p[0] throw IndexOutOfRangeException, which RoleExists catches and the other
        /// callers pass on.
        /// </summary>
        private string getProfileID(string roleName){
            VelveRia.Classes.Data.School.Profiles profile = new VelveRia.Classes.Data.School.Profiles();
            profile.ProfileID = roleName;           
            VelveRia.Classes.Data.School.Profiles[]p=VelveRia.Classes.Data.School.Profiles.Search(profile);
            return p[0].ProfileID;
        }
    }
}
