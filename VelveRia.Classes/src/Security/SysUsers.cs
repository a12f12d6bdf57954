/*
 * Implements ASP.NET membership over stored School.Users records, reading them with Get by id or
 * Search by example and writing through Insert, Update and Delete. Passwords and answers pass
 * through EncodePassword before storage and are compared by CheckPassword, both following
 * PasswordFormat. That format defaults to Encrypted, so GetPassword and UnEncodePassword can
 * decrypt stored values back. ValidateUser, GetPassword and ResetPassword send failed checks to
 * UpdateFailureCount, which counts failures per time window and sets the lockout flag, and the two
 * UnlockUser overloads clear it. encryptText and decryptText expose the same encryption to other
 * callers.
 */
using System;
using System.Configuration.Provider;
using System.Data;
using System.Security.Cryptography.X509Certificates;
using System.Security.Cryptography;
using System.Text;
using System.Web.Configuration;
using System.Web.Security;
using System.Web;

namespace VelveRia.Classes.Security
{
    public class SysUsers : MembershipProvider
    {
        /// <summary>
        /// Supplies the hex ValidationKey that keys the HMAC in the Hashed branch of
        /// EncodePassword; the Clear and Encrypted branches do not read it.
        /// </summary>
        MachineKeySection machineKey;
        string _appName;
        string _pPasswordStrengthRegularExpression;
        bool pEnablePasswordReset;
        int pMinRequiredNonAlphanumericCharacters;
        int pMinRequiredPasswordLength;
        /// <summary>
        /// Minutes added to a failure window start in UpdateFailureCount to decide whether a new
        /// failure continues that window; it starts at 0.
        /// </summary>
        int pPasswordAttemptWindow;
        /// <summary>
        /// Starts false; when true, GetPassword and ResetPassword require the security answer to
        /// match through CheckPassword.
        /// </summary>
        bool pRequiresQuestionAndAnswer;
        bool pRequiresUniqueEmail;
        /// <summary>
        /// Selects the branch taken by EncodePassword, UnEncodePassword and CheckPassword;
        /// Encrypted keeps stored values reversible, which GetPassword needs because it throws for
        /// Hashed.
        /// </summary>
        MembershipPasswordFormat _pPasswordFormat = MembershipPasswordFormat.Encrypted;
        int newPasswordLength = 6;
        bool pEnablePasswordRetrieval = true;
        /// <summary>
        /// Threshold in UpdateFailureCount: a failure inside the window whose prior count is
        /// already 5 or more locks the account.
        /// </summary>
        int pMaxInvalidPasswordAttempts = 5;
        #region Properties
        public override string ApplicationName
        {
            get { return _appName; }
            set { _appName = value; }
        }

        /// <summary>
        /// The old password must first pass ValidateUser, which also records a failure or updates
        /// login dates as a side effect. ValidatingPassword handlers can then veto the new password
        /// before it is encoded and saved. A veto throws, while a failed save returns false.
        /// </summary>
        public override bool ChangePassword(string username, string oldPassword, string newPassword)
        {

            bool success = ValidateUser(username, oldPassword);
            if (!success)
            {
                return false; // User must be validated to change password.
            }
            // Check to see if the new password is valid.
            ValidatePasswordEventArgs e =  new ValidatePasswordEventArgs (username, newPassword,true);

            OnValidatingPassword (e);
            success = !e.Cancel;
            if (!success)
            {
                if (e.FailureInformation != null)
                {
                    throw (e.FailureInformation);
                }
                else
                {
                    throw (new MembershipPasswordException("Change password canceled due to new password validation failure."));
                }
            }
            // e.UserName is the username passed into the event args, so this loads the same record
            // ValidateUser checked.
            VelveRia.Classes.Data.School.Users obUser = VelveRia.Classes.Data.School.Users.Get(e.UserName);
            obUser.Password = EncodePassword (newPassword);

            obUser.LastPasswordChangedDate = DateTime.Now;

            try
            {
                obUser.Update();
                return true;

            }
            catch 
            {
                return false;
            }
        }

        /// <summary>
        /// Only the answer is encoded; the question is stored as given.
        /// </summary>
        public override bool ChangePasswordQuestionAndAnswer (string username, string password, string newPasswordQuestion, string newPasswordAnswer)
        {

            bool authenticated = ValidateUser( username, password);

            if (!authenticated)
            {
                return false;
            }
            else
            {
                VelveRia.Classes.Data.School.Users obUser = VelveRia.Classes.Data.School.Users.Get(username);
                obUser.PasswordQuestion = newPasswordQuestion;
                obUser.PasswordAnswer = EncodePassword(newPasswordAnswer);
                try
                {
                    obUser.Update();
                    return true;

                }
                catch 
                {
                    return false;
                }
            }
        }

        /// <summary>
        /// Maps the standard signature onto the extended overload: the username argument becomes
        /// the record key userid, while display name, school and profile are passed as empty
        /// strings.
        /// </summary>
        public override MembershipUser CreateUser(
            string username, string password, string email, string passwordQuestion,
            string passwordAnswer, bool isApproved, Object providerUserKey,
            out MembershipCreateStatus status)
        {
            return CreateUser(username, "", "", password, email, passwordQuestion,
                passwordAnswer, isApproved, providerUserKey, "",out status);
        }

        /// <summary>
        /// Checks run in order: ValidatingPassword veto, duplicate email when required, existing
        /// record for userid, then the providerUserKey type. The first failing check sets status
        /// and returns null. After an insert attempt the record is read back through GetUser, even
        /// when the insert failed and status is ProviderError.
        /// </summary>
        public Users CreateUser
            (
            string userid, string username, string schoolID, string password, string email, string passwordQuestion,
            string passwordAnswer, bool isApproved, Object providerUserKey, string profileID,
            out MembershipCreateStatus status)
        {

            ValidatePasswordEventArgs e =
                  new ValidatePasswordEventArgs(userid, password, true);

            OnValidatingPassword(e);

            if (e.Cancel)
            {
                status = MembershipCreateStatus.InvalidPassword;
                return null;
            }

            // GetUserNameByEmail returns an empty string when no record matches, so any other
            // value means the email is already in use.
            if (RequiresUniqueEmail && GetUserNameByEmail(email) != "")
            {
                status = MembershipCreateStatus.DuplicateEmail;
                return null;
            }

            // GetUser returns null when its lookup throws, and a null here means the id is free.
            MembershipUser u = GetUser(userid, false);
            if (u == null)
            {
                DateTime createDate = DateTime.Now;

                // A missing key gets a fresh Guid; a supplied key must already be a Guid because
                // it is cast into Pkid below.
                if (providerUserKey == null)
                {
                    providerUserKey = Guid.NewGuid();
                }
                else
                {
                    if (!(providerUserKey is Guid))
                    {
                        status = MembershipCreateStatus.InvalidProviderUserKey;
                        return null;
                    }
                }

                VelveRia.Classes.Data.School.Users obUser = new VelveRia.Classes.Data.School.Users();
                obUser.UserID = userid;
                obUser.Pkid = (Guid)(providerUserKey);
                obUser.UserName = username;
                obUser.ProfileID = profileID;
                obUser.Password = EncodePassword(password);
                obUser.Email = email;
                obUser.PasswordQuestion = passwordQuestion;
                // A null answer stays null rather than being encoded, because encoding a null
                // string would throw in Encoding.GetBytes.
                obUser.PasswordAnswer = passwordAnswer == null ? null : EncodePassword(passwordAnswer);
                obUser.IsApproved = isApproved;
                obUser.Comment = "";
                obUser.CreationDate = createDate;
                obUser.LastPasswordChangedDate = createDate;
                obUser.LastActivityDate = createDate;
                obUser.IsLockedOut = false;
                obUser.SchoolID = schoolID;
                // Lockout and both failure window dates start at the creation time with zero
                // counts, which sends the first mistake down the first-failure branch of
                // UpdateFailureCount.
                obUser.LastLockedOutDate = createDate;
                obUser.FailedPasswordAnswerAttemptCount = 0;
                obUser.FailedPasswordAnswerAttemptWindowStart = createDate;
                obUser.FailedPasswordAttemptCount = 0;
                obUser.FailedPasswordAttemptWindowStart = createDate;


                try
                {
                    obUser.Insert();
                    status = MembershipCreateStatus.Success;
                }
                catch 
                {
                    status = MembershipCreateStatus.ProviderError; ;
                }
                return GetUser(userid, false) as Users;
            }
            else
            {
                status = MembershipCreateStatus.DuplicateUserName;
            }


            return null;
        }
        
        public override bool DeleteUser(string username, bool deleteAllRelatedData)
        {
            try
            {
                VelveRia.Classes.Data.School.Users obUser = VelveRia.Classes.Data.School.Users.Get(username);
                obUser.Delete();
                return true;
            }
            catch
            {
                return false;
            }
        }
        
        /// <summary>
        /// Brings both sides to the same form before comparing. For Hashed, the entered value is
        /// hashed to match the stored hash; for Encrypted, the stored value is decrypted to plain
        /// text; for Clear, both are compared as given. For example, under Encrypted the stored
        /// Base64 text decrypts to the plain password, which must equal the input exactly, case
        /// included.
        /// </summary>
        private bool CheckPassword(string password, string dbpassword)
        {
            string pass1 = password;
            string pass2 = dbpassword;

            switch (PasswordFormat)
            {
                case MembershipPasswordFormat.Hashed:
                    pass1 = EncodePassword (password);
                    break;
                case MembershipPasswordFormat.Encrypted:
                    pass2 = UnEncodePassword (dbpassword);
                    break;

            }
            if (pass1 != pass2)
                return false;
	return true;
        }


        /// <summary>
        /// Returns the record's ProfileID, or the text None when the lookup or field access throws.
        /// </summary>
        public string GetProfile(string userid)
        {
            try
            {
                VelveRia.Classes.Data.School.Users obUser = VelveRia.Classes.Data.School.Users.Get(userid);
                return obUser.ProfileID;
            }
            catch 
            {
                return "None";
            }
        }
        public override bool EnablePasswordReset
        {
            get { return pEnablePasswordReset; }
        }

        public override bool EnablePasswordRetrieval
        {
            get { return pEnablePasswordRetrieval; }
        }

        /// <summary>
        /// Searching and listing are not supported; these three overrides throw
        /// NotSupportedException for any input.
        /// </summary>
        public override MembershipUserCollection FindUsersByEmail(string emailToMatch, int pageIndex, int pageSize, out int totalRecords)
        {
            throw new System.NotSupportedException();
        }

        public override MembershipUserCollection FindUsersByName(string usernameToMatch, int pageIndex, int pageSize, out int totalRecords)
        {
            throw new System.NotSupportedException();
        }

        public override MembershipUserCollection GetAllUsers(int pageIndex, int pageSize, out int totalRecords)
        {
            throw new System.NotSupportedException();
        }       

        /// <summary>
        /// Counts records active within Membership.UserIsOnlineTimeWindow minutes: with a window of
        /// 15 at 10:30, the cutoff is 10:15. compareTime becomes text by concatenation, so its
        /// format follows the current culture. Any failure in the query or the parse returns 0.
        /// </summary>
        public override int GetNumberOfUsersOnline()
        {
            TimeSpan onlineSpan = new TimeSpan (0, System.Web.Security.Membership.UserIsOnlineTimeWindow, 0);
            DateTime compareTime = DateTime.Now.Subtract (onlineSpan);
            string selectString ="SELECT Count(*) FROM [velveria].[Users]  WHERE LastActivityDate > " + "'"+  compareTime +"'";
            object loResult;
            try
            {
                VelveRia.Classes.Utilities.Services.DataUtil d = new VelveRia.Classes.Utilities.Services.DataUtil();
                loResult = d.fetchSingleValue(selectString);
                return int.Parse(loResult.ToString ());
            }
            catch
            {
                return 0;
            }

        }

        /// <summary>
        /// Refuses early when retrieval is disabled or passwords are hashed. It then reads the
        /// stored password and answer, checks the answer when RequiresQuestionAndAnswer is set, and
        /// decrypts the password under Encrypted format. A wrong answer is counted as a
        /// passwordAnswer failure before the exception is thrown.
        /// </summary>
        public override string GetPassword(string userID, string answer)
        {


            if (!EnablePasswordRetrieval)
            {
                throw new ProviderException("Password Retrieval Not Enabled.");
            }

            if (PasswordFormat == MembershipPasswordFormat.Hashed)
            {
                throw new ProviderException("Cannot retrieve Hashed passwords.");
            }

            string password = "";
            string passwordAnswer = "";

            try
            {
                VelveRia.Classes.Data.School.Users obUser = VelveRia.Classes.Data.School.Users.Get(userID);
                
                 if (obUser.IsLockedOut.Value)
                  {
                      throw new MembershipPasswordException("The supplied user is locked out.");
                  }
                  else
                  {
                      password = obUser.Password;
                      passwordAnswer = obUser.PasswordAnswer;
                  } 
            }
            catch
            {
                throw new MembershipPasswordException("The supplied user name is not found.");
            } 

            if (RequiresQuestionAndAnswer && !CheckPassword(answer, passwordAnswer))
            {
                UpdateFailureCount(userID, "passwordAnswer");

                throw new MembershipPasswordException("Incorrect password answer.");
            }

            // Under Clear format the stored value is already plain and is returned unchanged.
            if (PasswordFormat == MembershipPasswordFormat.Encrypted)
            {
                password = UnEncodePassword(password);
            }

            return password;
        }

        /// <summary>
        /// Returns null when the lookup or conversion throws. The Users object is built before the
        /// activity date is written, so with userIsOnline it still carries the previous
        /// LastActivityDate.
        /// </summary>
        public override MembershipUser GetUser(string userID, bool userIsOnline)
        {
            Users user = null;
            try
            {
                VelveRia.Classes.Data.School.Users obUser = VelveRia.Classes.Data.School.Users.Get(userID);
                user = GetUserFromReader(obUser);
                if (userIsOnline)
                {
                    obUser.LastActivityDate = DateTime.Now;
                    obUser.Update();
                }
                

            }
                catch 
                {
                } 

            return user;
        }

        /// <summary>
        /// Searches with an example record that has Pkid set and takes the first match; no match
        /// leaves user null through the caught index error. providerUserKey must be a Guid, because
        /// the cast before the try throws otherwise.
        /// </summary>
        public override MembershipUser GetUser(Object providerUserKey, bool userIsOnline)
        {
            VelveRia.Classes.Data.School.Users obUser = new VelveRia.Classes.Data.School.Users();
            obUser.Pkid = (Guid)providerUserKey;

            VelveRia.Classes.Data.School.Users[] obUsers = VelveRia.Classes.Data.School.Users.Search(obUser);
            Users user = null;
            try
            {
                user = GetUserFromReader(obUsers[0]);
                if (userIsOnline)
                {
                    obUsers[0].LastActivityDate = DateTime.Now;
                    obUsers[0].Update();
                }

            }
            catch 
            {
            }
            return user;
        }

        /// <summary>
        /// Copies record fields into the Users membership type under the provider name
        /// MyMemberProvider. The nullable flags and dates are read with .Value, which throws when
        /// empty and makes both GetUser overloads return null. Only LastLoginDate is guarded,
        /// falling back to DateTime.MinValue.
        /// </summary>
        private Users GetUserFromReader(VelveRia.Classes.Data.School.Users obUser)
        {

            object providerUserKey = obUser.Pkid;
            string userID = obUser.UserID;
            string schoolID = obUser.SchoolID;
            string userName = obUser.UserName;
            string profile = obUser.ProfileID;
            string email = obUser.Email;
            string passwordQuestion = obUser.PasswordQuestion;
            string comment = obUser.Comment;
            bool isApproved = obUser.IsApproved.Value;
            bool isLockedOut = obUser.IsLockedOut.Value;
            DateTime creationDate = obUser.CreationDate.Value;
            DateTime lastLoginDate = new DateTime ();

            try
            {
                lastLoginDate = obUser.LastLoginDate.Value;
            }
            catch
            {
            }

            DateTime lastActivityDate = obUser.LastActivityDate.Value;
            DateTime lastPasswordChangedDate = obUser.LastPasswordChangedDate.Value;
            DateTime lastLockedOutDate = obUser.LastLockedOutDate.Value;

            return new Users("MyMemberProvider", userName, providerUserKey, email, passwordQuestion,
                             comment, isApproved, isLockedOut, creationDate, lastLoginDate, lastActivityDate,
                             lastPasswordChangedDate, lastLockedOutDate, userID, profile, schoolID);

        }

        /// <summary>
        /// Searches with an example record that has Email set and returns the first match's
        /// UserName; an empty result throws on the index and yields an empty string.
        /// </summary>
        public override string GetUserNameByEmail(string email)
        {
            VelveRia.Classes.Data.School.Users obUser = new VelveRia.Classes.Data.School.Users();
            obUser.Email = email;

            VelveRia.Classes.Data.School.Users[] obUsers = VelveRia.Classes.Data.School.Users.Search(obUser);

            try
            {
                return obUsers[0].UserName;
            }
            catch 
            {
                return "";
            }
        }

        public override int MaxInvalidPasswordAttempts
        {
            get { return pMaxInvalidPasswordAttempts; }
        }

        public override int MinRequiredNonAlphanumericCharacters
        {
            get { return pMinRequiredNonAlphanumericCharacters; }
        }

        public override int MinRequiredPasswordLength
        {
            get { return pMinRequiredPasswordLength; }
        }

        public override int PasswordAttemptWindow
        {
            get { return pPasswordAttemptWindow; }
        }

        public override MembershipPasswordFormat PasswordFormat
        {
            get { return _pPasswordFormat; }
        }

        public override string PasswordStrengthRegularExpression
        {
            get { return _pPasswordStrengthRegularExpression; }
        }

        public override bool RequiresQuestionAndAnswer
        {
            get { return pRequiresQuestionAndAnswer; }
        }

        public override bool RequiresUniqueEmail
        {
            get { return pRequiresUniqueEmail; }
        }

        /// <summary>
        /// Order matters here. Reset must be enabled, and a null answer is rejected and counted as
        /// a failure when answers are required. A new password is then generated and vetted by
        /// ValidatingPassword. Only after that is the record loaded, the lockout and answer
        /// checked, and the encoded password saved. The plain generated password is returned to the
        /// caller.
        /// </summary>
        public override string ResetPassword(string userID, string answer)
        {
            if (!EnablePasswordReset)
            {
                throw new NotSupportedException("Password reset is not enabled.");
            }

            if (answer == null && RequiresQuestionAndAnswer)
            {
                UpdateFailureCount(userID, "passwordAnswer");

                throw new ProviderException("Password answer required for password reset.");
            }

            // With the field defaults this asks for 6 characters, with at least 0 non-alphanumeric
            // ones.
            string newPassword =
                System.Web.Security.Membership.GeneratePassword(newPasswordLength, MinRequiredNonAlphanumericCharacters);

            ValidatePasswordEventArgs e =
              new ValidatePasswordEventArgs(userID, newPassword, true);

            OnValidatingPassword(e);

            if (e.Cancel)
            {
                if (e.FailureInformation != null)
                {
                    throw (e.FailureInformation);
                }
                else
                {
                    throw (new MembershipPasswordException("Reset password canceled due to password validation failure."));
                }
            }

            string passwordAnswer = "";

            try
            {
                VelveRia.Classes.Data.School.Users obUser = VelveRia.Classes.Data.School.Users.Get(userID);
                passwordAnswer = obUser.PasswordAnswer;
                 if (obUser.IsLockedOut.Value)
                  {
                      throw new MembershipPasswordException("The supplied user is locked out.");
                  }
                  else
                  {
                      // The stored answer was encoded by EncodePassword, so CheckPassword compares
                      // it in the same format as the entered answer.
                      if (RequiresQuestionAndAnswer && !CheckPassword(answer, passwordAnswer))
                      {
                          UpdateFailureCount(userID, "passwordAnswer");
                          
                          throw new MembershipPasswordException("Incorrect password answer.");
                      }
                  }

                obUser.Password = EncodePassword (newPassword);
                obUser.LastPasswordChangedDate = DateTime.Now;

                try
                {
                    obUser.Update();
                }
                catch
                {
                    throw new MembershipPasswordException("User not found, or user is locked out. Password not Reset.");
                }
            }
                 
            catch 
            {
                throw new MembershipPasswordException("The supplied user name is not found.");
            }

            return newPassword;
        }

        /// <summary>
        /// Clears the lockout and the password failure count but leaves the answer failure count
        /// and window starts unchanged. The lookup is outside the try, so a lookup exception
        /// reaches the caller.
        /// </summary>
        public override bool UnlockUser(string userID)
        {
            VelveRia.Classes.Data.School.Users obUser = VelveRia.Classes.Data.School.Users.Get(userID);

            obUser.IsLockedOut = false;
            obUser.LastLockedOutDate = DateTime.Now;
            obUser.FailedPasswordAttemptCount = 0;
            try
            {
                obUser.Update();
                return true;
            }
            catch
            {
                return false;
            }
        }

        /// <summary>
        /// user must be the Users membership type, or the cast throws. Only email, approval,
        /// display name and comment are copied back, and a failed save is swallowed without telling
        /// the caller.
        /// </summary>
        public override void UpdateUser(MembershipUser user)
        {
            Users oBUser = (Users)user;
            VelveRia.Classes.Data.School.Users obUser = VelveRia.Classes.Data.School.Users.Get(oBUser.UserID);

            obUser.Email = user.Email;
            obUser.IsApproved = user.IsApproved;
            obUser.UserName = oBUser.UserName;
            obUser.Comment = user.Comment;
            try
            {
                obUser.Update();
            }
            catch 
            {} 
        }

        /// <summary>
        /// Returns true only when the record loads, is not locked out, the password matches, the
        /// account is approved, and the login and activity dates save. A wrong password is counted
        /// through UpdateFailureCount; any exception there, including its ProviderException, is
        /// caught and gives false.
        /// </summary>
        public override bool ValidateUser(string username, string password)
        {
            try
            {
                VelveRia.Classes.Data.School.Users obUser = VelveRia.Classes.Data.School.Users.Get(username);
                
                  string pwd;
                  if (!obUser.IsLockedOut.Value)
                  {
                      pwd = obUser.Password;
                      
                      if (CheckPassword (password, pwd))
                      {
                          if (obUser.IsApproved.Value)
                          {
                              obUser.LastLoginDate = DateTime.Now;
                              obUser.LastActivityDate = DateTime.Now;

                              obUser.Update();
                          }
                          else
                          {
                              return false;
                          }
                      }
                      else
                      {
                          UpdateFailureCount(username, "password");
                          return false;
                      }
                  }
                  else
                  {
                      return false;
                  }
            }
            catch 
            {
                return false;
            }
            return true;
        }
        #endregion

        #region private Methods

        /// <summary>
        /// Records one failed password or answer attempt. failureType must be exactly password or
        /// passwordAnswer; any other value reads and writes no counts but still reaches Update. The
        /// lookup is outside the try, so its exceptions propagate to the caller.
        /// </summary>
        private void UpdateFailureCount(string userid, string failureType)
        {

            VelveRia.Classes.Data.School.Users obUser = VelveRia.Classes.Data.School.Users.Get(userid);
            DateTime windowStart = new DateTime ();
            int failureCount = 0;

            try
            {
                if (failureType == "password")
                {
                    failureCount = obUser.FailedPasswordAttemptCount.Value;
                    windowStart = obUser.FailedPasswordAttemptWindowStart.Value;
                }

                if (failureType == "passwordAnswer")
                {
                    failureCount = obUser.FailedPasswordAnswerAttemptCount.Value;
                    windowStart = obUser.FailedPasswordAnswerAttemptWindowStart.Value;
                }
            }
            catch 
            {}

            // If reading the stored count or window start throws, the count stays 0 or the start
            // stays DateTime.MinValue, and either case lands in the first branch below.
            DateTime windowEnd = windowStart.AddMinutes(PasswordAttemptWindow);

            if (failureCount == 0 || DateTime.Now > windowEnd)
            {
                // First password failure or outside of PasswordAttemptWindow. 
                // Increase the failure count and start a new window now.

                if (failureType == "password")
                {
                    obUser.FailedPasswordAttemptCount = failureCount + 1;
                    obUser.FailedPasswordAttemptWindowStart = DateTime.Now;
                }

                if (failureType == "passwordAnswer")
                {
                    obUser.FailedPasswordAnswerAttemptCount = failureCount + 1;
                    obUser.FailedPasswordAnswerAttemptWindowStart = DateTime.Now;
                }

                try
                {
                    obUser.Update();
                }
                catch 
                {
                    throw new ProviderException("Unable to update failure count and window start.");
                }
            }
            else
            {
                // The comparison uses the count before the increment. With
                // MaxInvalidPasswordAttempts at 5 and a 10-minute window, a failure 4 minutes into
                // a window holding 3 stores 4 and restarts the window. A failure in a window
                // holding 5 compares 5 >= 5 and locks the account without storing a new count.
                if (failureCount++ >= MaxInvalidPasswordAttempts)
                {
                    // Password attempts have exceeded the failure threshold. Lock out
                    // the user.

                    obUser.IsLockedOut = true;
                    obUser.LastLockedOutDate = DateTime.Now;
                    try
                    {
                        obUser.Update();
                    }
                    catch 
                    {
                        throw new ProviderException("Unable to lock out user.");
                    }
                }
                else
                {
                    // Password attempts have not exceeded the failure threshold. Update
                    // the failure counts.

                    if (failureType == "password")
                    {
                        obUser.FailedPasswordAttemptCount = failureCount;
                        // The window start moves to now on each counted failure, so the window is
                        // measured from the latest failure rather than the first.
                        obUser.FailedPasswordAttemptWindowStart = DateTime.Now;
                    }

                    if (failureType == "passwordAnswer")
                    {
                        obUser.FailedPasswordAnswerAttemptCount = failureCount;
                        obUser.FailedPasswordAnswerAttemptWindowStart = DateTime.Now;
                    }

                    try
                    {
                        obUser.Update();
                    }
                    catch 
                    {
                        throw new ProviderException("Unable to update failure count.");
                    }
                }
            }

        }


        /// <summary>
        /// Hashed output is Base64 of an HMAC-SHA1 over the password's UTF-16 bytes, keyed by the
        /// validation key decoded from hex. Encrypted output is Base64 of the base provider's
        /// EncryptPassword over the same bytes, and Clear returns the input unchanged.
        /// </summary>
        private string EncodePassword(string password)
        {
            string encodedPassword = password;

            switch (PasswordFormat)
            {
                case MembershipPasswordFormat.Clear:
                    break;
                case MembershipPasswordFormat.Hashed:
                    HMACSHA1 hash = new HMACSHA1();
                    hash.Key = HexToByte(machineKey.ValidationKey);
                    encodedPassword =
                      Convert.ToBase64String(hash.ComputeHash(Encoding.Unicode.GetBytes(password)));
                    break;
                case MembershipPasswordFormat.Encrypted:
                    encodedPassword =
                      Convert.ToBase64String(EncryptPassword(Encoding.Unicode.GetBytes(password)));
                    break;
                default:
                    throw new ProviderException("Unsupported password format.");
            }

            return encodedPassword;
        }

        /// <summary>
        /// Reverses the Encrypted encoding: Base64 decode, base DecryptPassword, then UTF-16 text.
        /// Invalid Base64 throws FormatException, and hashed values cannot be reversed, so that
        /// branch throws.
        /// </summary>
        private string UnEncodePassword(string encodedPassword)
        {
            string password = encodedPassword;

            switch (PasswordFormat)
            {
                case MembershipPasswordFormat.Clear:
                    break;
                case MembershipPasswordFormat.Hashed:
                    throw new ProviderException("Cannot unencode a hashed password.");
                case MembershipPasswordFormat.Encrypted:
                    password =
                      Encoding.Unicode.GetString(DecryptPassword(Convert.FromBase64String(password)));
                    break;
                default:
                    throw new ProviderException("Unsupported password format.");
            }
            return password;
        }

        /// <summary>
        /// Always encrypts, whatever PasswordFormat is, so the licence fields read by Licence
        /// decode with decryptText regardless of the password setting.
        /// </summary>
        public string encryptText(string textToEncrypt)
        {
            return Convert.ToBase64String(EncryptPassword(Encoding.Unicode.GetBytes(textToEncrypt)));
        }

        /// <summary>
        /// Input that is not Base64 throws FormatException, which the Licence callers catch.
        /// </summary>
        public string decryptText(string textToDecrypt)
        {
            return Encoding.Unicode.GetString(DecryptPassword(Convert.FromBase64String(textToDecrypt)));
        }

        /// <summary>
        /// Follows PasswordFormat, so it returns the input under Clear and throws under Hashed.
        /// </summary>
        public string pass(string password)
        {
            return UnEncodePassword(password);
        }

        /// <summary>
        /// Reads two hex digits per byte, so 0A1F becomes 0x0A, 0x1F. An odd-length string ignores
        /// its last digit, and a non-hex pair throws FormatException.
        /// </summary>
        private byte[] HexToByte(string hexString)
        {
            byte[] returnBytes = new byte[hexString.Length / 2];
            for (int i = 0; i < returnBytes.Length; i++)
            {
                returnBytes[i] = Convert.ToByte(hexString.Substring(i * 2, 2), 16);
            }
            return returnBytes;
        }
		
		
	/// <summary>
	/// Returns the record's UserName, or None when the lookup or field access throws.
	/// </summary>
	public string GetFullname(string userid)
        {
            try
            {
                VelveRia.Classes.Data.School.Users obUser = VelveRia.Classes.Data.School.Users.Get(userid);
                return obUser.UserName;
            }
            catch 
            {
                return "None";
            }
        }
		
		/// <summary>
		/// Approval is checked before lockout, so a suspended account gets the suspension text even
		/// when it is also locked. The messages contain br tags for HTML display, and the lookup is
		/// outside any try.
		/// </summary>
		public string getValidateError(string userid)
        {
            VelveRia.Classes.Data.School.Users obUser = VelveRia.Classes.Data.School.Users.Get(userid);
            if (!obUser.IsApproved.Value)
                return "Your Account has been Suspended, Consult " + ApplicationName + " Administrator";
            else
                if (obUser.IsLockedOut.Value)
                    return "Password Limit exceeded, <br/>Your Account has been Locked! Consult " + ApplicationName + " Administrator <br /> Or Wait for an Hour and try Again";
            return "Login Attempt not Successful, Please try again";
        }

        /// <summary>
        /// Lifts the lockout once an hour has passed since FailedPasswordAttemptWindowStart: with a
        /// window start of 10:00, a call at 10:59 returns false and one at 11:00 unlocks.
        /// IsLockedOut is not checked first, so an unlocked account past the hour also has its
        /// count reset and returns true. Any exception returns false.
        /// </summary>
        public bool UnlockUser(string userID, bool auto)
        {
            DateTime dateNow = DateTime.Now;
            try
            {
                VelveRia.Classes.Data.School.Users obUser = VelveRia.Classes.Data.School.Users.Get(userID);

                DateTime failedPasswordWindow = obUser.FailedPasswordAttemptWindowStart.Value;

                if (dateNow >= failedPasswordWindow.AddHours(1))
                {
                        obUser.IsLockedOut = false;
                        obUser.LastLockedOutDate = DateTime.Now;
                        obUser.FailedPasswordAttemptCount = 0;
                    obUser.Update();
                    return true;
                }
                else
                    return false;
            }
            catch
            {
                return false;
            }
        }
        #endregion
    }

}
