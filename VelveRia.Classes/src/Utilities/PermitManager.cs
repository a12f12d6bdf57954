/*
 * Builds the report table for student permits and records each permit as it is issued. getPermits
 * fetches permit data for the current user's school, passing the student and class IDs as
 * parameters, and packs the results two students per output row, with the second student's columns
 * suffixed 2. For each student it draws a new permit number, derives the expiry and a FULL or
 * PARTIAL type by comparing payments with fees, and saves a PermitDetails record through
 * savePermit, which tries Update and falls back to Insert. Saving happens while the table is
 * built, so every call records new permit numbers.
 */
using System;
using System.Data;

namespace VelveRia.Classes.Utilities
{
    class PermitManager
    {
        string getPermitNo()
        {
            // A new GenerateID is created for every permit number requested.
            GenerateID objID = new GenerateID();
            return objID.getPermitNo(15);
        }

        public DataTable getPermits(string StudentID, string ClassID)
        {
            // Two sets of the same ten columns let one report row lay out two permits side by
            // side.
            DataTable dt = new DataTable("rptPermits");

            dt.Columns.Add("StudentID", typeof(string));
            dt.Columns.Add("StudentName", typeof(string));
            dt.Columns.Add("PermitNo", typeof(string));
            dt.Columns.Add("Class", typeof(string));
            dt.Columns.Add("Term", typeof(string));
            dt.Columns.Add("AcademicYear", typeof(string));
            dt.Columns.Add("Expiry", typeof(DateTime));
            dt.Columns.Add("BoardingStatus", typeof(string));
            dt.Columns.Add("Type", typeof(string));
            dt.Columns.Add("StdPic", typeof(byte []));

            dt.Columns.Add("StudentID2", typeof(string));
            dt.Columns.Add("StudentName2", typeof(string));
            dt.Columns.Add("PermitNo2", typeof(string));
            dt.Columns.Add("Class2", typeof(string));
            dt.Columns.Add("Term2", typeof(string));
            dt.Columns.Add("AcademicYear2", typeof(string));
            dt.Columns.Add("Expiry2", typeof(DateTime));
            dt.Columns.Add("BoardingStatus2", typeof(string));
            dt.Columns.Add("Type2", typeof(string));
            dt.Columns.Add("StdPic2", typeof(byte[]));

            string SchoolID = new VelveRia.Classes.Utilities.GetUser().SchoolID;
            Services.DataUtil objData = new Services.DataUtil();
            // Parameter names and values are paired by index, so the two arrays must stay in the
            // same order.
            string[] parameters = new string[] { "@SchoolID", "@StudentID", "@ClassID" };
            string[] values = new string[] { SchoolID, StudentID, ClassID };

            DataTable data = objData.fetchData( "velveria.PermitData", parameters, values);
            
            // One PermitDetails instance is reused for every save, and all of its fields are
            // overwritten before each savePermit call.
            Data.School.PermitDetails objSavePermit = new Classes.Data.School.PermitDetails();
            if (data.Rows.Count > 0)
            {
                // Steps by two so that rows i and i+1 fill the two halves of one output row; with
                // five data rows, i takes 0, 2 and 4, giving three output rows, and the third
                // leaves its second-half columns as DBNull.
                for (int i = 0; i < data.Rows.Count; i=i+2)
                {

                    DataRow row = dt.NewRow();

                    row["StudentID"] = data.Rows[i]["StudentID"];
                    row["StudentName"] = data.Rows[i]["StudentName"];
                    row["PermitNo"] = getPermitNo();
                    row["Class"] = data.Rows[i]["ClassName"];
                    row["Term"] = data.Rows[i]["TermName"];
                    row["AcademicYear"] = data.Rows[i]["AcademicYear"];
                    // The totals go through ToString and double.Parse, so a DBNull total, which
                    // becomes an empty string, makes double.Parse throw; the chosen string is
                    // converted to DateTime by the column when assigned.
                    row["Expiry"] = getExpiry(double.Parse(data.Rows[i]["TotalTermFees"].ToString()), 
                                              double.Parse( data.Rows[i]["TotalPmmts"].ToString()), 
                                              data.Rows[i]["Expiry"].ToString(),
                                              data.Rows[i]["EndingDate"].ToString());
                    row["BoardingStatus"] = data.Rows[i]["DayBoarding"];
                    row["Type"] = getType(double.Parse(data.Rows[i]["TotalTermFees"].ToString()),
                                              double.Parse(data.Rows[i]["TotalPmmts"].ToString()));
                    row["StdPic"] = data.Rows[i]["Image"];

                    objSavePermit.SchoolID = SchoolID;
                    objSavePermit.StudentID = row["StudentID"].ToString();
                    objSavePermit.TermID = data.Rows[i]["TermID"].ToString();
                    objSavePermit.PermitNo = row["PermitNo"].ToString();
                    objSavePermit.PermitDate = DateTime.Now;
                    // Reads the expiry back from the row's DateTime column by formatting it and
                    // parsing it again in the current culture.
                    objSavePermit.Expiry = DateTime.Parse(row["Expiry"].ToString());
                    objSavePermit.Type = row["Type"].ToString();

                    // The permit is saved before its row is added to dt, so an exception here
                    // leaves the record saved but no row returned.
                    savePermit(objSavePermit);

                    // Guards the second half for an odd number of data rows.
                    if ((i + 1) < data.Rows.Count)
                    {
                        row["StudentID2"] = data.Rows[i + 1]["StudentID"];
                        row["StudentName2"] = data.Rows[i + 1]["StudentName"];
                        row["PermitNo2"] = getPermitNo();
                        row["Class2"] = data.Rows[i + 1]["ClassName"];
                        row["Term2"] = data.Rows[i + 1]["TermName"];
                        row["AcademicYear2"] = data.Rows[i + 1]["AcademicYear"];
                        row["Expiry2"] = getExpiry(double.Parse(data.Rows[i + 1]["TotalTermFees"].ToString()),
                                                  double.Parse(data.Rows[i + 1]["TotalPmmts"].ToString()),
                                                  data.Rows[i + 1]["Expiry"].ToString(),
                                                  data.Rows[i + 1]["EndingDate"].ToString());
                        row["BoardingStatus2"] = data.Rows[i + 1]["DayBoarding"];
                        row["Type2"] = getType(double.Parse(data.Rows[i + 1]["TotalTermFees"].ToString()),
                                                  double.Parse(data.Rows[i + 1]["TotalPmmts"].ToString()));
                        row["StdPic2"] = data.Rows[i + 1]["Image"];

                        objSavePermit.SchoolID = SchoolID;
                        objSavePermit.StudentID = row["StudentID2"].ToString();
                        objSavePermit.TermID = data.Rows[i + 1]["TermID"].ToString();
                        objSavePermit.PermitNo = row["PermitNo2"].ToString();
                        objSavePermit.PermitDate = DateTime.Now;
                        objSavePermit.Expiry = DateTime.Parse(row["Expiry2"].ToString());
                        objSavePermit.Type = row["Type2"].ToString();

                        savePermit(objSavePermit);
                    }

                    dt.Rows.Add(row);
                }
            }

            return dt;
        }

        /// <summary>
        /// Fully paid terms expire at the term's ending date, otherwise at the Expiry value from
        /// the data; for example, fees of 1200 with payments of 1200 give TermEnding, while
        /// payments of 1199.5 give Expiry.
        /// </summary>
        string getExpiry(double totalFees, double totalPmmts, string Expiry, string TermEnding)
        {
            if (totalPmmts >= totalFees)
                return TermEnding;
            else
                return Expiry;
        }

        /// <summary>
        /// Uses the same comparison as getExpiry, so with the same inputs a FULL permit always
        /// carries the term ending date.
        /// </summary>
        string getType(double totalFees, double totalPmmts)
        {
            if (totalPmmts >= totalFees)
                return "FULL";
            else
                return "PARTIAL";
        }

        void savePermit(Data.School.PermitDetails objdata)
        {
            try
            {
                // Any exception thrown by Update leads to an Insert of the same values, and an
                // exception from Insert propagates to getPermits.
                objdata.Update();
            }
            catch
            {
               objdata.Insert();
            }
        }
    }
}
