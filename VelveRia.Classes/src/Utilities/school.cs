/*
 * Returns details of one school and of the signed-in user's school. SchoolName and SchoolTheme
 * load the School for this object's SchoolID and return null if that fails. getCurrentTerm and
 * getCurrentAccYear query by the SchoolID of a new GetUser instead, and return an empty string if
 * that fails. getSchoolID takes the first School that School.Search returns.
 */
namespace VelveRia.Classes.Utilities
{
    using System;
    using System.Linq;
    using VelveRia.Classes.Data.School;

    public class school
    {
        private string _schID;

        public school(string schID)
        {
            this.SchoolID = schID;
        }
        public school()
        {

        }
        public string SchoolID
        {
            get { return _schID; }
            set { _schID = value; }
        }
        /// <summary>
        /// This function is used to get School name.
        /// </summary>
        /// <returns>Returns School name</returns>
        public string SchoolName()
        {
            try
            {
                // Any exception, whether a missing school or a database error, makes this return
                // null instead of throwing.
                VelveRia.Classes.Data.School.School school = VelveRia.Classes.Data.School.School.Get(this.SchoolID);
                return school.Name;
            }
            catch
            {
                return null;
            }

        }
        
        public string SchoolTheme()
        {
            try
            {
                VelveRia.Classes.Data.School.School school = VelveRia.Classes.Data.School.School.Get(this.SchoolID);
                return school.ThemeID;
            }
            catch
            {
                return null;
            }
        }
        public string getCurrentTerm()
        {
            // Uses the SchoolID from GetUser, not this.SchoolID. Prefixing "" turns a null into an
            // empty string, and doubling single quotes keeps the value one literal: O'Neil becomes
            // 'O''Neil'.
            string strSQL = "Select TermID from velveria.Term where IsCurrent='True' and SchoolID = '" + ("" + new GetUser().SchoolID).Replace("'", "''") + "'";
            VelveRia.Classes.Utilities.Services.DataUtil util = new VelveRia.Classes.Utilities.Services.DataUtil();
            try
            {
                return util.fetchSingleValue(strSQL).ToString();
            }
            catch
            {
                // Any exception, such as calling ToString on a null result, returns an empty
                // string.
                return "";
            }

        }
        public string getCurrentAccYear()
        {
            string strSQL = "Select YearID from velveria.SchoolYear where IsCurrent='True' and SchoolID = '" + ("" + new GetUser().SchoolID).Replace("'", "''") + "'";
            VelveRia.Classes.Utilities.Services.DataUtil util = new VelveRia.Classes.Utilities.Services.DataUtil();
            try
            {
                return util.fetchSingleValue(strSQL).ToString();
            }
            catch
            {
                return "";
            }

        }
        public string getSchoolID()
        {
            // Returns whichever school Search yields first, or "" when there are none.
            VelveRia.Classes.Data.School.School[] school = VelveRia.Classes.Data.School.School.Search();
            if (school.Length > 0)
                return school[0].SchoolID;
            else
                return "";
        }
    }
}
