/*
 * Helper routines for Web Forms pages: filling DropDownLists with year ranges, running SQL through
 * SqlClient and returning a single row, a scalar or a bound control, padding and generating
 * sequential codes, reading numbers from text boxes, signing out, and choosing a library master
 * page. Every database method opens its own SqlConnection from the connection string read in the
 * constructor and closes it in a finally block. generateNo relies on IDNo for the next number and
 * on prefixZero for four-digit padding.
 */
using VelveRia.Classes.Data.School;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Data.SqlClient;
namespace VelveRia.Classes.Utilities
{
    public class Utils
    {
        string connectionString;
        ConnString objCon = new ConnString();

        public Utils()
        {
            // The connection string is read once per Utils instance and used by every database
            // method.
            connectionString = objCon.ConnectString;
        }

        /// <summary>
        /// With Y as the current year, adds seven items in order: Y-5/Y-4 through Y-1/Y, then Y/Y+1
        /// and Y+1/Y+2.
        /// </summary>
        public void AcaYear(DropDownList drpAcaYear)
        {
            int year = System.DateTime.Now.Year;
            int k = 5;
            int f = 0;

            for (k = 5; k > 0; k--)
            {
                drpAcaYear.Items.Add((year - k) + "/" + (year - k + 1));
            }
            for (f = 0; f <= 1; f++)
            {
                drpAcaYear.Items.Add((year + f) + "/" + (year + f + 1));
            }
        }

        /// <summary>
        /// Adds six plain years, Y-3 through Y+2, where Y is the current year.
        /// </summary>
        public void AcaYear_Year(DropDownList drpAcaYear)
        {
            int year = System.DateTime.Now.Year;
            int k = 5;
            int f = 0;

            for (k = 3; k > 0; k--)
            {
                int x = year - k;
                drpAcaYear.Items.Add(x.ToString());
            }
            for (f = 0; f <= 2; f++)
            {
                int y = year + f;
                drpAcaYear.Items.Add(y.ToString());
            }
        }

        /// <summary>
        /// Adds years from ten before the current year down to 1900, newest first.
        /// </summary>
        public void BirthYear(DropDownList drpBirthYear)
        {
            int num1 = DateTime.Now.Year;
            num1 = num1 - 10;

            while (num1 >= 1900)
            {
                drpBirthYear.Items.Add(num1.ToString());
                num1 = num1 - 1;
            }
        }

        public void removeElements(DropDownList combo)
        {
            // The count is taken before any removal, and index 0 is removed each time, so the list
            // ends up empty.
            int k = combo.Items.Count;
            for (int i = 0; i < k; i++)
            {
                combo.Items.RemoveAt(0);
            }
        }

        /// <summary>
        /// Builds the next code for a prefix: with prefix ABCDEF and a highest stored number of 12,
        /// IDNo gives 13 and prefixZero makes 0013, so the result is ABCDEF0013.
        /// </summary>
        public string generateNo(string code)
        {
            int cNo = IDNo(code);
            string sNo = prefixZero(cNo);
            code = code + sNo;
            return code;
        }

        /// <summary>
        /// Runs SELECT * on the named table and returns the field values as one array. Each row
        /// read overwrites the array, so the result holds the last row, and no rows gives null.
        /// </summary>
        public object[] getData(string TB_Name)
        {
            SqlConnection DBCon = new SqlConnection(this.connectionString);
            SqlCommand cmd = new SqlCommand("Select * from " + TB_Name, DBCon);
            SqlDataReader dr = null;
            object[] obj = null;
            try
            {
                DBCon.Open();
                dr = cmd.ExecuteReader();
                if (dr.HasRows)
                {
                    int n_fields = dr.FieldCount;
                    int i = 0;
                    obj = new object[n_fields];

                    while (dr.Read())
                    {
                        for (i = 0; i < n_fields; i++)
                        {
                            obj[i] = dr[i];
                        }
                    }
                    if (dr != null)
                    {
                        dr.Close();
                    }
                }
            }
            catch (SqlException e)
            {
                throw e;
            }
            finally
            {
                DBCon.Close();
            }
            if (obj != null)
            {
                return obj;
            }
            return null;
        }

        /// <summary>
        /// Same as the one-argument form, but runs the given SQL text as it is.
        /// </summary>
        public object[] getData(string sql, bool val)
        {
            SqlConnection DBCon = new SqlConnection(this.connectionString);
            SqlCommand cmd = new SqlCommand(sql, DBCon);
            SqlDataReader dr = null;
            object[] obj = null;
            try
            {
                DBCon.Open();
                dr = cmd.ExecuteReader();
                if (dr.HasRows)
                {
                    int n_fields = dr.FieldCount;
                    int i = 0;
                    obj = new object[n_fields];

                    while (dr.Read())
                    {
                        for (i = 0; i < n_fields; i++)
                        {
                            obj[i] = dr[i];
                        }
                    }
                    if (dr != null)
                    {
                        dr.Close();
                    }
                }
            }
            catch (SqlException e)
            {
                throw e;
            }
            finally
            {
                DBCon.Close();
            }
            if (obj != null)
            {
                return obj;
            }
            return null;
        }

        public object[] getData(string TB_Name, string UnField, string fieldValue)
        {
            SqlConnection DBCon = new SqlConnection(this.connectionString);
            // Only the field value goes in as a parameter; the table and column names are joined
            // into the SQL text.
            SqlCommand cmd = new SqlCommand("Select * from " + TB_Name + " Where " + UnField + "= @UnField", DBCon);
            cmd.Parameters.AddWithValue("@UnField", fieldValue);
            SqlDataReader dr = null;
            object[] obj = null;
            try
            {
                DBCon.Open();
                dr = cmd.ExecuteReader();
                if (dr.HasRows)
                {
                    int n_fields = dr.FieldCount;
                    int i = 0;
                    obj = new object[n_fields];

                    while (dr.Read())
                    {
                        for (i = 0; i < n_fields; i++)
                        {
                            obj[i] = dr[i];
                        }
                    }
                    if (dr != null)
                    {
                        dr.Close();
                    }
                }
            }
            catch (SqlException e)
            {
                throw e;
            }
            finally
            {
                DBCon.Close();
            }
            if (obj != null)
            {
                return obj;
            }
            return null;
        }

        public DateTime getDate(DropDownList ddlday, DropDownList ddlmonth, DropDownList ddlyear)
        {
            // Reads the three selected values as year, month and day. A non-numeric selection
            // throws FormatException, and an impossible date, such as day 31 in a 30-day month,
            // throws ArgumentOutOfRangeException from the DateTime constructor.
            return new DateTime(Convert.ToInt32(ddlyear.SelectedValue),
                Convert.ToInt16(ddlmonth.SelectedValue), Convert.ToInt16(ddlday.SelectedValue));
        }

        /// <summary>
        /// Returns the first row's fields as strings joined by semicolons; values 5, Ann and a NULL
        /// give 5;Ann; because DBNull prints as empty. No rows or any exception gives an empty
        /// string, and finally closes the connection even after the early return.
        /// </summary>
        public string getOneRowItem(string sql)
        {
            string returnedString = "";
            SqlConnection myConn = new SqlConnection(connectionString);
            SqlCommand myCmd = new SqlCommand(sql, myConn);

            SqlDataReader dr = null;

            try
            {
                myConn.Open();
                dr = myCmd.ExecuteReader();
                if (dr.HasRows)
                {
                    dr.Read();
                    for (int i = 0; i < dr.FieldCount; i++)
                        returnedString += dr[i].ToString() + ";";
                    // Substring drops the semicolon added after the last field.
                    return returnedString.Substring(0, returnedString.Length - 1);
                }
            }
            catch 
            {
                returnedString = "";
            }
            finally
            {
               myConn.Close();
            }
            return returnedString;
        }

        /// <summary>
        /// Adds five years, from last year through three years ahead.
        /// </summary>
        public void GradYear(DropDownList drpgradYear)
        {
            int year = System.DateTime.Now.Year - 1;
            int k = 0;

            while (k < 5)
            {
                drpgradYear.Items.Add(year.ToString());
                k++;
                year++;
            }
        }

        /// <summary>
        /// Returns true when the first value of the query result is non-empty, and a null colVal is
        /// searched as an empty string. A row whose column is NULL still counts as absent, because
        /// Convert.ToString gives an empty string for it.
        /// </summary>
        public bool IDExist(string table, string column, string colVal)
        {
            string val = "";
            SqlConnection myConn = new SqlConnection(connectionString);
            SqlCommand myCmd = new SqlCommand("Select " + column + " from " + table + " Where " + column + " = @ColVal", myConn);
            myCmd.Parameters.AddWithValue("@ColVal", colVal ?? "");

            try
            {
                myConn.Open();
                val = Convert.ToString(myCmd.ExecuteScalar());                
            }
            catch
            {
                throw;
            }
            finally
            {
                myConn.Close();
            }
            return !string.IsNullOrEmpty(val);
        }

        public int IDNo(string code)
        {
            int cNo = 0;
            SqlConnection myConn = new SqlConnection(connectionString);
            // SQL SUBSTRING is 1-based, so digits are taken from the seventh character on; for
            // codes ABCDEF0012 and ABCDEF0007 the maximum is 12.
            SqlCommand myCmd = new SqlCommand("Select Max(Convert(int, SubString(PermitCode, 7, 10))) from [iSchool].[PermitExam] "
                + " Where PermitCode like @Code + '%'", myConn);
            myCmd.Parameters.AddWithValue("@Code", code ?? "");
            try
            {
                myConn.Open();
                object maxNo = myCmd.ExecuteScalar();
                // MAX over no matching rows is NULL, which is read as 0, so the first number for a
                // new prefix is 1.
                cNo = (maxNo == null || maxNo == DBNull.Value) ? 0 : Convert.ToInt32(maxNo);
            }
            catch
            { 
                throw; 
            }
            finally
            {
                myConn.Close();
            }
            cNo = cNo + 1;
            return (cNo);
        }

        /// <summary>
        /// Adds years from ten after the current year down to 1900.
        /// </summary>
        public void iYearCountDown(DropDownList drpBirthYear)
        {
            int num1 = DateTime.Now.Year;
            num1 = num1 + 10;

            while (num1 >= 1900)
            {
                drpBirthYear.Items.Add(num1.ToString());
                num1 = num1 - 1;
            }
        }

        /// <summary>
        /// Binds the control directly to an open SqlDataReader. DataBind must run before finally
        /// closes the connection, because the reader reads through it. Any exception is swallowed,
        /// and the method returns normally.
        /// </summary>
        public void PopulateCombos(DropDownList control, string sql)
        {
            SqlConnection myConn = new SqlConnection(connectionString);
            SqlCommand myCmd = new SqlCommand(sql, myConn);
            SqlDataReader dr = null;
            try
            {
                myConn.Open();
                dr = myCmd.ExecuteReader();
                control.DataSource = dr;
                control.DataBind();
            }
            catch
            {
            }
            finally
            {
                myConn.Close();
            }
        }
    
        /// <summary>
        /// Pads to four digits: 5 gives 0005 and 42 gives 0042, while values with four or more
        /// digits are returned unchanged.
        /// </summary>
        public string prefixZero(int code)
        {
            string newCode = Convert.ToString(code);
            string code2 = newCode;

            if (newCode.Length == 1)
            {
                return ("000" + newCode);
            }
            if (newCode.Length == 2)
            {
                return ("00" + newCode);
            }
            if (newCode.Length == 3)
            {
                return ("0" + newCode);
            }
            return newCode;
        }

        /// <summary>
        /// Pads or trims to exactly zerolength characters. The loop adds zerolength-1 zeros
        /// whenever the number is shorter, and then leading characters are removed until the length
        /// fits: 42 with 4 gives 00042, then 0042, and 12345 with 4 gives 2345.
        /// </summary>
        public string prefixZero(int code, int zerolength)
        {
            string newCode = Convert.ToString(code);

            string code2 = newCode;
            string prefix = "";
            int lenC = code2.Length;
            int i;
            for (i = 0; i < (zerolength - 1); i++)
            {
                if (lenC == zerolength)
                {
                    code2 = newCode;
                    break;
                }
                else if (lenC < zerolength)
                    prefix = prefix + "0";

            }
            string code2Length = prefix + code2;

            while (code2Length.Length > zerolength)
                code2Length = code2Length.Remove(0, 1);

             return code2Length;
        }

        /// <summary>
        /// Same reader-binding pattern as PopulateCombos, applied to a GridView.
        /// </summary>
        public void SetDatasource(GridView grd, string sql)        
        {
            SqlConnection myConn = new SqlConnection(connectionString);
            SqlCommand myCmd = new SqlCommand(sql, myConn);
            SqlDataReader dr = null;

            try
            {
                myConn.Open();
                dr = myCmd.ExecuteReader();
                grd.DataSource = dr;
                grd.DataBind();
            }
            catch
            {
            }
            finally
            {
                myConn.Close();
            }
        }

        /// <summary>
        /// Adds years from the current year down to 1900.
        /// </summary>
        public void YearCountDown(DropDownList drpBirthYear)
        {
            int num1 = DateTime.Now.Year;

            while (num1 >= 1900)
            {
                drpBirthYear.Items.Add(num1.ToString());
                num1 = num1 - 1;
            }
        }

        /// <summary>
        /// int.Parse throws FormatException for non-numeric text and OverflowException outside the
        /// int range; both reach the caller.
        /// </summary>
        public int getIntValue(ref TextBox txtBox)
        {
            try
            {
                return int.Parse(txtBox.Text);
            }
            catch (Exception exp)
            {
                throw exp;
            }
        }

        /// <summary>
        /// Parses using the current culture's number format; text that does not fit it throws
        /// FormatException.
        /// </summary>
        public double getDoubleValue(ref TextBox txtBox)
        {
            try
            {
                return double.Parse(txtBox.Text);
            }
            catch (Exception exp)
            {
                throw exp;
            }
        }

        /// <summary>
        /// Clears the forms-authentication ticket, ends the session, then redirects to the home
        /// page. The redirect comes last because Response.Redirect ends the response.
        /// </summary>
        public void SignOut(System.Web.SessionState.HttpSessionState pageSession, HttpResponse pageResponse)
        {
            System.Web.Security.FormsAuthentication.SignOut();
            pageSession.Abandon();
            pageResponse.Redirect("~/Default.aspx");
        }

        /// <summary>
        /// Picks the master page by the user's ProfileID: an exact Librarian match gets the
        /// librarian master, and any other profile gets the admin one. MasterPageFile can only be
        /// set up to the page's PreInit stage, so this must be called there or earlier.
        /// </summary>
        public void AssignMaster(System.Web.UI.Page currPage, String userID)
        {
            VelveRia.Classes.Data.School.Users myUser = VelveRia.Classes.Data.School.Users.Get(userID);
            if (myUser.ProfileID == "Librarian")
                currPage.MasterPageFile = "~/iLibrary/iLibrarian/Librarian.master";
            else
                currPage.MasterPageFile = "~/iLibrary/iLibAdmin/Library.master";
        }
    }
}
