/*
 * Decides what the installed licence permits by loading the licence record with id 1 and
 * decrypting its LicType and TImpData fields through SysUsers.decryptText. The three type checks
 * each reload and decrypt the record on their own. allowUse combines those checks with the
 * decrypted expiry date, and getDaysLeft turns the same date into a day count. A fixed file path
 * under the Windows directory is also built, with private helpers to create and test for it.
 */
using System;
using System.IO;

using VelveRia.Classes.Security;

namespace VelveRia.Classes.Logic
{
   public class Licence
    {
        /// <summary>
        /// Reads the windir environment variable on each access, so the result is null when the
        /// variable is unset.
        /// </summary>
        public string getWin
        {
            get
            {
                return Environment.GetEnvironmentVariable("windir");
            }
        }

        /// <summary>
        /// With windir unset, the null concatenates as empty text, leaving a path that starts with
        /// the backslash.
        /// </summary>
        public string fileName
         {

            get
            {
	return getWin+"\\licIntel.dll";
            }
         }
        
        /// <summary>
        /// True only when the decrypted LicType equals trial exactly, case included.
        /// </summary>
        public bool isTrial()
        {
            try
            {
                VelveRia.Classes.Data.School.Lic lic = VelveRia.Classes.Data.School.Lic.Get(1);
                SysUsers sysUser = new SysUsers();
                string compareText = "trial";
                if (sysUser.decryptText(lic.LicType) == compareText)
                    return true;
                
                return false;
            }
            catch
            {
                // Any exception while loading or decrypting reports a trial, whereas the
                // subscription and full-version checks report false.
                return true;
            }

        }

                
        public bool isSubscription()
        {
            try
            {
                VelveRia.Classes.Data.School.Lic lic = VelveRia.Classes.Data.School.Lic.Get (1);
                SysUsers sysUser = new SysUsers();
                string compareText = "contract";
                if (sysUser.decryptText(lic.LicType) == compareText)
                    return true;
                
                return false;
            }
            catch
            {
                return false;
            }

        }

        public bool isFullVersion()
        {
            try
            {
                VelveRia.Classes.Data.School.Lic lic = VelveRia.Classes.Data.School.Lic.Get(1);
                SysUsers sysUser = new SysUsers();
                string compareText = "outright";
                if (sysUser.decryptText(lic.LicType) == compareText)
                    return true;

                return false;
            }
            catch
            {
                return false;
            }
        }

        /// <summary>
        /// The decrypted TImpData must parse as a date before the type is checked, so an unreadable
        /// date blocks every licence type. Trial and subscription licences are allowed only before
        /// that moment, an outright licence ignores it, and any other type or failure denies use.
        /// </summary>
        public bool allowUse()
        {
            SysUsers sysUser = new SysUsers();

            DateTime dateToday = DateTime.Now;

            try
            {
                VelveRia.Classes.Data.School.Lic lic = VelveRia.Classes.Data.School.Lic.Get(1);
                string tDate = sysUser.decryptText(lic.TImpData);

                DateTime expDate;

                try
                {
                    // Convert.ToDateTime parses with the current culture, so the stored text must
                    // match the machine's date format.
                    expDate = Convert.ToDateTime(tDate);
                }
                catch
                {
                    return false;
                }

                if (isTrial() || isSubscription())
                {
                    // Use is refused at or after the expiry instant: with expiry at midnight, a
                    // check one minute earlier passes and one at midnight fails.
                    if (dateToday >= expDate)
                        return false;
                    else
                        return true;
                }
                else
                {
                    if (isFullVersion())
                        return true;
                    else
                        return false;
                }

            }
            catch
            {
                return false;
            }

        }

        private void createFile()
        {
            var file = new System.IO.FileInfo(fileName);
            file.Create();
            file.Refresh();
        }

        /// <summary>
        /// False when the file is absent or building the FileInfo throws.
        /// </summary>
        private bool getFile()
        {
            try
            {
                var file = new System.IO.FileInfo(fileName);
                if (!file.Exists)
                    return false;
               

                return true;
            }
            catch
            {
                return false;
            }

        }

        /// <summary>
        /// Gives whole days until the decrypted expiry date, truncated toward zero by
        /// TimeSpan.Days: 3 days 20 hours ahead gives 3, and 1 day 12 hours past gives -1. Any
        /// load, decrypt or parse failure gives 0, the same result as an expiry less than a day
        /// away.
        /// </summary>
        public int getDaysLeft()
        {
            SysUsers sysUser = new SysUsers();
            try
            {
                VelveRia.Classes.Data.School.Lic lic = VelveRia.Classes.Data.School.Lic.Get(1);

                string strImpData = sysUser.decryptText(lic.TImpData);

                DateTime impData = Convert.ToDateTime(strImpData);
                DateTime systemDate = DateTime.Now;

                TimeSpan tSpan = impData.Subtract(systemDate);
                return tSpan.Days;
            }

            catch
            {
                return 0;
            }
        }
    }
}
