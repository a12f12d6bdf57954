/*
 * Turns IDs and raw values into display text for the school of the current user. Object arguments
 * are compared with DBNull.Value, the value that rows read from a DataRow or through data binding
 * carry for a missing field. Most methods follow one pattern: return a fixed value for DBNull,
 * read the school ID from GetUser, fetch the record with the data class's Get or Search, and
 * return one text field. Any exception is swallowed and turned into null or a fallback such as
 * "-N/A-" or "Day". Some helpers build on others: TermName and TermAccYear find the term's year
 * first, and RemarkDetailRemark resolves a detail to its parent remark's name.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

namespace VelveRia.Classes.Utilities
{
    /// <summary>
    /// Summary description for FieldNames
    /// This class replaces database
    /// keys with their actual values.
    /// </summary>
    public static class FieldNames
    { 
        /// <summary>
        /// The string overload has no DBNull check. EduPrograms.Get takes the school ID first and
        /// the program ID second, the reverse of most lookups here. The result reads "Name [CODE]",
        /// and any failure, including a missing program, gives null.
        /// </summary>
        public static string ProgramName(string programID)
        {
            try
            {
                // The school ID is read from GetUser on every call, and the lookup is limited to
                // that school.
                string schID = new GetUser().SchoolID;
                VelveRia.Classes.Data.School.EduPrograms edu = VelveRia.Classes.Data.School.EduPrograms.Get(schID, programID);
                return edu.ProgramName + " [" + edu.ProgramCode + "]";
            }
            catch
            {
                return null; ;
            }
        }
        /// <summary>
        /// Parses the value's text with bool.Parse, which accepts only True or False in any casing.
        /// Other text, including the empty text of DBNull, throws FormatException to the caller,
        /// because nothing is caught here.
        /// </summary>
        public static bool getBool(object present)
        {
            return bool.Parse(present.ToString());
        }
        public static string getYesNo(object Data)
        {
            // DBNull gives null. Any other value goes through Convert.ToBoolean, so true or 1
            // gives "Yes", and false or 0 gives "No".
            return Data ==DBNull.Value ? null : (Convert.ToBoolean(Data) ? "Yes" : "No");
        }
        public static string TeacherName(object teacherID)
        {
            // A missing teacher ID shows "-N/A-", while a failed lookup gives null. The name is
            // built as "Surname, Firstname OtherNames".
            if (DBNull.Value == teacherID) return "-N/A-";
            try
            {
                string schID = new GetUser().SchoolID;
                VelveRia.Classes.Data.School.Staff teacher = VelveRia.Classes.Data.School.Staff.Get(teacherID.ToString(), schID);
                return teacher.Surname + ", " + teacher.Firstname + " " + teacher.OtherNames;
            }
            catch
            {
                return null;
            }
        }
        public static string UserName(object UserID)
        {
            try
            {
                // Users.Get takes only the user ID, so this lookup is not limited to a school; a
                // null UserID throws inside the try and also gives null.
                VelveRia.Classes.Data.School.Users user = VelveRia.Classes.Data.School.Users.Get(UserID.ToString());
                return user.UserName;
            }
            catch
            {
                return null;
            }
        }
        public static string ClassName(object ClassID)
        {
            if (DBNull.Value == ClassID) return null;
            try
            {
                string schID = new GetUser().SchoolID;
                // Classes.Get takes the class ID first and the school ID second.
                VelveRia.Classes.Data.School.Classes clas = VelveRia.Classes.Data.School.Classes.Get(ClassID.ToString(), schID);
                return clas.ClassName;
            }
            catch
            {
                return null;
            }
        }
        public static string SubCategoryName(object subCatID)
        {
            if (DBNull.Value == subCatID) return null;
            try
            {
                string schID = new GetUser().SchoolID;
                VelveRia.Classes.Data.School.SubCategory subCat = VelveRia.Classes.Data.School.SubCategory.Get(subCatID.ToString(), schID);
                // Returns the Category field of the SubCategory record.
                return subCat.Category;
            }
            catch
            {
                return null;
            }
        }
        public static string ReligionName(object RelID)
        {
            if (DBNull.Value == RelID) return null;
            try
            {
                // Religion IDs are integers: the text is parsed with int.Parse, and non-numeric
                // text fails inside the try and gives null. No school ID is used.
                VelveRia.Classes.Data.School.Religion rel = VelveRia.Classes.Data.School.Religion.Get(int.Parse(RelID.ToString()));
                return rel.ReligionProperty;
            }
            catch
            {
                return null;
            }
        }
        public static string RelgionID(object Rel)
        {
            if (DBNull.Value == Rel) return null;

            try
            {
                VelveRia.Classes.Data.School.Religion rel = new VelveRia.Classes.Data.School.Religion();
                rel.ReligionProperty = Rel.ToString();
                // This is the reverse lookup: a Religion with only ReligionProperty set is passed
                // to Search, and the Id of the first result is returned as text; no result gives
                // null.
                VelveRia.Classes.Data.School.Religion[] sres = VelveRia.Classes.Data.School.Religion.Search(rel);

                if (sres.Length > 0) return sres[0].Id.ToString();

                return null;
            }
            catch
            {
                return null;
            }
        }
        public static string DenominationName(object ID)
        {
            if (DBNull.Value == ID) return null;
            try
            {
                // Like ReligionName, this parses an integer ID and ignores the school.
                VelveRia.Classes.Data.School.Denomination den = VelveRia.Classes.Data.School.Denomination.Get(int.Parse(ID.ToString()));
                return den.DenominationProperty;
            }
            catch
            {
                return null;
            }
        }
        public static string DenominationID(object Deno)
        {
            if (DBNull.Value == Deno) return null;

            try
            {
                VelveRia.Classes.Data.School.Denomination den = new VelveRia.Classes.Data.School.Denomination();
                den.DenominationProperty = Deno.ToString();
                // This reverse lookup searches by the denomination text and returns the first
                // result's Id as text.
                VelveRia.Classes.Data.School.Denomination[] sres = VelveRia.Classes.Data.School.Denomination.Search(den);

                if (sres.Length > 0) return sres[0].Id.ToString();

                return null;
            }
            catch
            {
                return null;
            }
        }
        public static string ExpenseType(object ExpensetypeID)
        {
            if (DBNull.Value == ExpensetypeID) return null;
            try
            {
                string schID = new GetUser().SchoolID;
                // This lookup reads ExpenseTypes; FundExpenseType reads FundExpTypes, which
                // exposes a field of the same name.
                VelveRia.Classes.Data.School.ExpenseTypes type = VelveRia.Classes.Data.School.ExpenseTypes.Get(ExpensetypeID.ToString(), schID);
                return type.ExpenseType;
            }
            catch
            {
                return null;
            }
        }
        public static string FundExpenseType(object ExpensetypeID)
        {
            if (DBNull.Value == ExpensetypeID) return null;
            try
            {
                string schID = new GetUser().SchoolID;
                // Reads FundExpTypes rather than ExpenseTypes, though it returns the same field
                // name.
                VelveRia.Classes.Data.School.FundExpTypes type = VelveRia.Classes.Data.School.FundExpTypes.Get(ExpensetypeID.ToString(), schID);
                return type.ExpenseType;
            }
            catch
            {
                return null;
            }
        }
        public static string PaymentType(object PaymentID)
        {
            if (DBNull.Value == PaymentID) return null;
            try
            {
                string schID = new GetUser().SchoolID;
                VelveRia.Classes.Data.School.PaymentTypes type = VelveRia.Classes.Data.School.PaymentTypes.Get(PaymentID.ToString(), schID);
                // Returns the Type field of the PaymentTypes record.
                return type.Type;
            }
            catch
            {
                return null;
            }
        }
        public static string IncomeType(object TypeID)
        {
            if (DBNull.Value == TypeID) return null;
            try
            {
                string schID = new GetUser().SchoolID;
                VelveRia.Classes.Data.School.FundIncomeTypes type = VelveRia.Classes.Data.School.FundIncomeTypes.Get(TypeID.ToString(), schID);
                // The lookup goes to FundIncomeTypes, and the method returns that record's Type
                // field.
                return type.Type;
            }
            catch
            {
                return null;
            }
        }
        public static string DormName(object dormID)
        {
            // A missing dormitory ID and a failed lookup both give "Day" instead of null.
            if (DBNull.Value == dormID) return "Day";
            try
            {
                string schID = new GetUser().SchoolID;
                VelveRia.Classes.Data.School.Dormitory dorm = VelveRia.Classes.Data.School.Dormitory.Get(dormID.ToString(), schID);
                return dorm.DormitoryProperty;
            }
            catch
            {
                return "Day";
            }
        }
        public static string ScholarshipName(object ScholarshipID)
        {
            if (DBNull.Value == ScholarshipID) return null;
            try
            {
                string schID = new GetUser().SchoolID;
                VelveRia.Classes.Data.School.Scholarships schol = VelveRia.Classes.Data.School.Scholarships.Get(ScholarshipID.ToString(), schID);
                // Returns the scholarship's Name field.
                return schol.Name;
            }
            catch
            {
                return null;
            }
        }
        public static string SubjectName(object SubjectID)
        {
            if (DBNull.Value == SubjectID) return null;
            try
            {
                string schID = new GetUser().SchoolID;
                VelveRia.Classes.Data.School.Subjects subj = VelveRia.Classes.Data.School.Subjects.Get(SubjectID.ToString(), schID);
                // Subjects.Get takes the subject ID first and the school ID second.
                return subj.SubjectName;
            }
            catch
            {
                return null;
            }
        }
        
        public static string ProgramName(object programID)
        {
            // This overload is chosen when the argument is not typed string. DBNull gives "-N/A-"
            // and a failed lookup gives null, unlike the string overload, which has no DBNull
            // case.
            if (DBNull.Value == programID) return "-N/A-";
            try
            {
                string schID = new GetUser().SchoolID;
                VelveRia.Classes.Data.School.EduPrograms edu = VelveRia.Classes.Data.School.EduPrograms.Get(schID, programID.ToString());
                return edu.ProgramName + " [" + edu.ProgramCode + "]";
            }
            catch
            {
                return null;
            }
        }
        public static string getDate(object date)
        {
            if (DBNull.Value == date) return null;

            // Converts through the value's text, so that text must parse under the current
            // culture, and a parse failure is not caught. The format prints the abbreviated day
            // name, the day without a leading zero, the full month name and the year in
            // parentheses; the space after the colon is part of the format, so the result starts
            // with a space.
            DateTime dt = Convert.ToDateTime(date.ToString());
            return string.Format("{0: ddd, d. MMMM (yyyy)}", dt);
        }

        public static string getChildrenNo(object ParentUserID)
        {
            // DBNull counts as "0" children. Otherwise the result is the number of ParentChildren
            // rows that Search returns for this parent in the current school, as text, or null on
            // failure.
            if (DBNull.Value == ParentUserID) return "0";
            try
            {
                string schID = new GetUser().SchoolID;
                VelveRia.Classes.Data.School.ParentChildren pch = new VelveRia.Classes.Data.School.ParentChildren();
                pch.SchoolID = schID;
                pch.ParentUserID = ParentUserID.ToString();

                VelveRia.Classes.Data.School.ParentChildren[] resp = VelveRia.Classes.Data.School.ParentChildren.Search(pch);
                return resp.Length.ToString();
            }
            catch
            {
                return null;
            }
        }
         public static string SchYear(object yearID)
        {
            if (DBNull.Value == yearID) return null;
            try
            {
                string schID = new GetUser().SchoolID;
                // SchoolYear.Get takes the school ID first; the method returns the AcademicYear
                // text.
                VelveRia.Classes.Data.School.SchoolYear year = VelveRia.Classes.Data.School.SchoolYear.Get(schID, yearID.ToString());
                return year.AcademicYear;
            }
            catch
            {
                return null;
            }
        }
         public static string TermName(object termID)
         {
             if (DBNull.Value == termID) return null;
             try
             {
                 string schID = new GetUser().SchoolID;
                 // Term.Get needs three values: the trimmed term ID, the school and the year ID,
                 // which TermAccYearID finds by searching first. If that search finds nothing, the
                 // year ID passed is null.
                 VelveRia.Classes.Data.School.Term term = VelveRia.Classes.Data.School.Term.Get(termID.ToString().Trim(), schID, TermAccYearID(termID.ToString().Trim()));
                 return term.TermName;
             }
             catch
             {
                 return null;
             }
         }
         public static string StudentName(object StudentID)
         {
             if (DBNull.Value == StudentID) return "-N/A-";
             try
             {
                 string schID = new GetUser().SchoolID;
                 VelveRia.Classes.Data.School.Students stud = VelveRia.Classes.Data.School.Students.Get(StudentID.ToString(), schID);
                 // The name is built as "Surname, FirstName OtherName"; DBNull gives "-N/A-" and a
                 // failed lookup gives null.
                 return stud.Surname + ", " + stud.FirstName + " " + stud.OtherName;
             }
             catch
             {
                 return null;
             }
         }

         public static string TermAccYearID(object TermID)
         {
             if (DBNull.Value == TermID) return null;

             try
             {
                 string schID = new GetUser().SchoolID;
                 VelveRia.Classes.Data.School.Term term = new VelveRia.Classes.Data.School.Term();
                 term.SchoolID = schID;
                 // The ID is trimmed here and in TermName, so both searches use the same value.
                 term.TermID = TermID.ToString().Trim();

                 VelveRia.Classes.Data.School.Term[] sres = VelveRia.Classes.Data.School.Term.Search(term);

                 // Takes the YearID of the first matching term; no match gives null.
                 if (sres.Length > 0) return sres[0].YearID;

                 return null;
             }
             catch
             {
                 return null;
             }
         }
         public static string TermAccYear(object TermID)
         {
             if (DBNull.Value == TermID) return null;

             try
             {
                 string schID = new GetUser().SchoolID;
                 VelveRia.Classes.Data.School.Term term = new VelveRia.Classes.Data.School.Term();
                 term.SchoolID = schID;
                 term.TermID = TermID.ToString().Trim();

                 VelveRia.Classes.Data.School.Term[] sres = VelveRia.Classes.Data.School.Term.Search(term);
                
                 if (sres.Length > 0)
                 {
                     // Passes the year ID on to SchYear, so the result is the academic year text,
                     // and a failure there also shows as null.
                     return SchYear(sres[0].YearID);
                 }

                 return null;
             }
             catch
             {
                 return null;
             }
         }
         public static string classCategory(object catID)
         {
             // A missing category ID shows "-N/A-", while a failed lookup gives null.
             if (DBNull.Value == catID) return "-N/A-";
             try
             {
                 string schID = new GetUser().SchoolID;
                 VelveRia.Classes.Data.School.ClassCategory cat = VelveRia.Classes.Data.School.ClassCategory.Get(catID.ToString(), schID);
                 return cat.Description;
             }
             catch
             {
                 return null;
             }
         }
         public static string classGroup(object GroupID)
         {
             if (DBNull.Value == GroupID) return null;
             try
             {
                 string schID = new GetUser().SchoolID;
                 // Returns the Description field of the ClassGroups record.
                 VelveRia.Classes.Data.School.ClassGroups grp = VelveRia.Classes.Data.School.ClassGroups.Get(GroupID.ToString(), schID);
                 return grp.Description;
             }
             catch
             {
                 return null;
             }
         }
         public static string ExExamName(object ExamID)
         {
             if (DBNull.Value == ExamID) return null;
             try
             {
                 string schID = new GetUser().SchoolID;
                 VelveRia.Classes.Data.School.ExternalExams exam = VelveRia.Classes.Data.School.ExternalExams.Get(ExamID.ToString(), schID);
                 // Returns the ExamName of the ExternalExams record for this school.
                 return exam.ExamName;
             }
             catch
             {
                 return null;
             }
         }
         public static string RemarkName(object RemarkID)
         {
             if (DBNull.Value == RemarkID) return null;
             try
             {
                 string schID = new GetUser().SchoolID;
                 VelveRia.Classes.Data.School.Remarks rem = VelveRia.Classes.Data.School.Remarks.Get(RemarkID.ToString(), schID);
                 // RemarkDetailRemark also uses this method to name a detail's parent remark.
                 return rem.RemarkName;
             }
             catch
             {
                 return null;
             }
         }

         public static string RemarkDetailRemark(object RemarkDetailID)
         {
             if (DBNull.Value == RemarkDetailID) return null;

             try
             {
                 string schID = new GetUser().SchoolID;
                 VelveRia.Classes.Data.School.RemarksDetails remdet = new VelveRia.Classes.Data.School.RemarksDetails();
                 remdet.DetailID = RemarkDetailID.ToString();


                 // This is the first of two steps: find the detail record by DetailID, then map
                 // its RemarkID to the remark's name with RemarkName.
                 VelveRia.Classes.Data.School.RemarksDetails[] sres = VelveRia.Classes.Data.School.RemarksDetails.Search(remdet);
                
                 if (sres.Length > 0)
                 {
                     return FieldNames.RemarkName(sres[0].RemarkID);
                 }

                 return null;
             }
             catch
             {
                 return null;
             }
         }
         public static string RemarkDetailName(object RemarkDetailID)
         {
             if (DBNull.Value == RemarkDetailID) return null;

             try
             {
                 string schID = new GetUser().SchoolID;
                 VelveRia.Classes.Data.School.RemarksDetails remdet = new VelveRia.Classes.Data.School.RemarksDetails();
                 remdet.DetailID = RemarkDetailID.ToString();
              
                 VelveRia.Classes.Data.School.RemarksDetails[] sres = VelveRia.Classes.Data.School.RemarksDetails.Search(remdet);
                
                 if (sres.Length > 0)
                 {
                     // Returns the detail's own Remark text, not the parent remark's name.
                     return sres[0].Remark;
                 }

                 return null;
             }
             catch
             {
                 return null;
             }
         }
        
         /// <summary>
         /// A student counts as exempted when Exemptions.Get returns without throwing; any
         /// exception, including one from a null argument's ToString, gives false. Get takes
         /// school, student, term, class and subject, in a different order from these parameters.
         /// The school ID is read outside the try, so a failure in GetUser reaches the caller.
         /// </summary>
         public static bool exempted(object StudentID,object SubjectID, object ClassID, object TermID)
         {
             string schID = new GetUser().SchoolID;
             try
             {
                 VelveRia.Classes.Data.School.Exemptions exempt = VelveRia.Classes.Data.School.Exemptions.Get(schID, StudentID.ToString(), TermID.ToString(), ClassID.ToString(), SubjectID.ToString());
                 return true;
             }
             catch
             {
                 return false;
             }
         }

         public static string FeesItem(object ItemID)
         {
             if (DBNull.Value == ItemID) return null;

             try
             {
                 string schID = new GetUser().SchoolID;
                 VelveRia.Classes.Data.School.FeesItems item = new VelveRia.Classes.Data.School.FeesItems();
                 item.FeesItemID = ItemID.ToString();

                 // FeesItems are searched by FeesItemID alone, and the first match's ItemName is
                 // returned.
                 VelveRia.Classes.Data.School.FeesItems[] sres = VelveRia.Classes.Data.School.FeesItems.Search(item);

                 if (sres.Length > 0)
                 {
                     return sres[0].ItemName;
                 }

                 return null;
             }
             catch
             {
                 return null;
             }
         }

         /// <summary>
         /// Fills ctl with the current school's dormitories through Utils.PopulateCombos using a
         /// text SQL query; the list is filled as a side effect, and the method always returns an
         /// empty string.
         /// </summary>
         public static string FillDorms(object DormID, DropDownList ctl)
         {
             Utils utils = new Utils();
             string schID = new GetUser().SchoolID;
             // Single quotes in the school ID are doubled so the ID stays inside the SQL string
             // literal. A null school ID concatenates as empty text, which gives SchoolID = ''.
             string sql = "Select DormID, Dormitory from velveRia.Dormitory where SchoolID = '" + (schID == null ? null : schID.Replace("'", "''")) + "'";
             utils.PopulateCombos(ctl, sql);
             return "";
         }
     }
}
