/*
 * Builds new student and staff IDs from the format stored for the current user's school. Each
 * method looks up the prefix and length for its ID type, then hands them, with the table and key
 * column, to GenerateID, whose getID produces the value. The start position is the prefix length
 * plus one, so a three-character prefix gives 4.
 */
using System.Web;
using System.Data.OleDb;
using System.Data.SqlClient;

namespace VelveRia.Classes.Utilities
{
    public class IDManager
    {
        public string genStudentID()
        {
            string idPrefix = getIDPrefix("student");
            int idPosStart = idPrefix.Length + 1;
            // A missing ID format gives a null prefix and a length of 0, and idPrefix.Length above
            // then throws on the null prefix.
            int idLength = getIDLength("student");

            GenerateID getStudID = new GenerateID(idPrefix,
                "", "Students", "StudentID", idPosStart, idLength);
            return getStudID.getID("pupil");
        }

        public string genStaffID()
        {
            string idPrefix = getIDPrefix("staff");
            int idPosStart = idPrefix.Length + 1;
            int idLength = getIDLength("staff");

            GenerateID getTeacherID = new GenerateID(idPrefix,
                "", "Teachers", "TeacherID", idPosStart, idLength);
            return getTeacherID.getID("velveria");
        }

        /// <summary>
        /// Looks up the same record getIDLength reads, so each generated ID makes two lookups for
        /// one format.
        /// </summary>
        private string getIDPrefix(string idType)
        {
            string schoolID = new GetUser().SchoolID;
            try
            {
                VelveRia.Classes.Data.School.IDFormat idInfo = Data.School.IDFormat.Get(idType, schoolID);
                return idInfo.IDFormatProperty;
            }
            catch
            {
                return null;
            }
        }

        private int getIDLength(string idType)
        {
            string schoolID = new GetUser().SchoolID;
            try
            {
                VelveRia.Classes.Data.School.IDFormat idInfo = Data.School.IDFormat.Get(idType, schoolID);
                // IDLength is nullable; .Value throws when it is null, and the catch turns that
                // into 0.
                return idInfo.IDLength.Value;
            }
            catch
            {
                return 0;
            }
        }
    }
}
