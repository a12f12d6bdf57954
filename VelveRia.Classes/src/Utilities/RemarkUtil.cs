/*
 * Finds the remark text for a student and remark type. It first scans the student's behavioral
 * remarks for the term, scoped to the SchoolID taken from GetUser, then tries the default detail
 * for that remark type, then falls back to the fixed text "No Remark". The two helpers each search
 * remark details by detail ID and use the first match.
 */
using System;
using VelveRia.Classes.Data.School;

namespace VelveRia.Classes.Utilities
{
    public static class RemarkUtil
    {
        public static string StudentRemark(object StudentID, string remarkType, string termID)
        {
            string Remark = "";
            // A DBNull StudentID returns null before any lookup.
            if (System.DBNull.Value == StudentID) return null;

            StudentBehavioralRemarks Srem = new StudentBehavioralRemarks();
            Srem.StudentID = StudentID.ToString();
            Srem.SchoolID = new GetUser().SchoolID;
            Srem.TermID = termID;
            StudentBehavioralRemarks[] tsbr = StudentBehavioralRemarks.Search(Srem);
            // Each behavioral remark costs one detail search in getRemarkID and, on a match,
            // another in getRemark; the first matching remark wins.
            for (int i = 0; i < tsbr.Length; i++)
            {
                if (remarkType == getRemarkID(tsbr[i].RemarkDetailID))
                {
                    Remark = getRemark(tsbr[i].RemarkDetailID);
                    break;
                }
            }
            if (Remark.Length > 0) return Remark;

            RemarksDetails Rdet = new RemarksDetails();
            Rdet.RemarkID = remarkType;
            Rdet.DefaultFlg = true;
            RemarksDetails[] Dets = RemarksDetails.Search(Rdet);
            if (Dets.Length > 0) return Dets[0].Remark;

            return "No Remark";
        }

        /// <summary>
        /// Returns an empty string when no detail matches, so with a non-empty remarkType that
        /// remark is skipped.
        /// </summary>
        public static string getRemarkID(string DetailID)
        {
            RemarksDetails rd = new RemarksDetails();
            rd.DetailID = DetailID;
            RemarksDetails[] sem = RemarksDetails.Search(rd);
            if (sem.Length > 0)
            {
                return sem[0].RemarkID;
            }
            else return "";
        }

        /// <summary>
        /// Returns null, not an empty string, when no detail matches.
        /// </summary>
        public static string getRemark(string detailID)
        {
            RemarksDetails rd = new RemarksDetails();
            rd.DetailID = detailID;
            RemarksDetails[] sem = RemarksDetails.Search(rd);
            if (sem.Length > 0)
                return sem[0].Remark;
            else return null;
        }
    }
}
