/*
 * Looks up the ID format of a class, dormitory or education program for the current user's school,
 * and returns null whenever the lookup throws.
 */
using VelveRia.Classes.Data.School;
using VelveRia.Classes.Utilities;

namespace VelveRia.Classes.Logic
{
    public static class IDPrefix
    {
        /// <summary>
        /// Read once when the class is first used, so every call in the process works against that
        /// same school.
        /// </summary>
        static string schID = new GetUser().SchoolID;

        public static string ClassPrefix(string classID)
        {
            try
            {
                VelveRia.Classes.Data.School.Classes cl = VelveRia.Classes.Data.School.Classes.Get(classID, schID);
                return cl.IDFormat;
            }
            catch
            {
                // Any exception, including a missing record, becomes null here.
                return null;
            }
        }

        public static string DormPrefix(string dormID)
        {
            try
            {
                Dormitory dm = Dormitory.Get(dormID, schID);
                return dm.IDFormat;
            }
            catch
            {
                return null;
            }
        }

        public static string ProgramPrefix(string programID)
        {
            try
            {
                // The school ID is the first argument here, unlike in the class and dormitory
                // lookups.
                EduPrograms pgm = EduPrograms.Get(schID, programID);
                return pgm.IDFormat;
            }
            catch
            {
                return null;
            }
        }
    }
}
