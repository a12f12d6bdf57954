/*
 * Computes terminal-report results and writes them back through the school data classes: weighted
 * subject totals, grades and remarks, tied class and level positions, and overall per-class
 * totals. SaveAssessmentSummary drives the subject step: getTotalMarks combines getTotalScore and
 * getMarkedOver for each score type and stores each part through saveAssessmentDetails, and
 * getGradeAndRemark then grades the total. The position methods read the stored totals back
 * highest first, so the summary step must have run for them to find anything.
 * generateLevelPositions ends by rebuilding overall totals with genClassMarks, and
 * releaseAssessment deletes a subject's results and recomputes what remains. Most methods take the
 * school from GetUser.
 */
#region References

using System;
using System.Data;
using VelveRia.Classes.Utilities.Services;

#endregion

namespace VelveRia.Classes.Utilities
{
    public class TerminalReportManager
    {
        /// <summary>
        /// Doubles each single quote so the value can sit inside a single-quoted SQL literal in the
        /// queries below; null stays null, and string concatenation then writes it as nothing.
        /// </summary>
        private static String SqlText(String value)
        {
            return value == null ? null : value.Replace("'", "''");
        }

        /// <summary>
        /// Returns only the English ordinal suffix, and callers prepend the number. Only the last
        /// two digits decide it, so 112 gives "TH" (read as 12), 101 gives "ST" (read as 1) and 23
        /// gives "RD".
        /// </summary>
        public String getPositionPrefex(int pos)
        {
            String number = pos.ToString();
            if (number.Length > 2)
                number = number.Substring(number.Length - 2);

            // Trimming to two digits keeps 11, 12 and 13 recognisable as the "TH" exceptions in
            // every hundred.
            pos = int.Parse(number);
            int lastDigit = pos % 10;
            String suffix = "";

            if (lastDigit == 1)
            {
                if (pos == 11)
                {
                    suffix = "TH";
                    
                }
                else
                {
                    suffix = "ST";
                }
            }
            else if (lastDigit == 2)
            {
                if (pos == 12)
                {
                    suffix = "TH";

                }
                else
                {
                    suffix = "ND";
                }
            }
            else if (lastDigit == 3)
            {
                if (pos == 13)
                {
                    suffix = "TH";
                }
                else
                {
                    suffix = "RD";
                }
            }
            else
            {
                suffix = "TH";
            }

            return suffix;
        }


        /// <summary>
        /// Maps a total to a grade and remark through the grading bands of the class's group. The
        /// class's category supplies the GroupID, then the GradingSystem row whose MarksFrom to
        /// MarksTo range holds the rounded total is read. Returns {Grade, Remark}, or null when no
        /// band covers the total.
        /// </summary>
        public String[] getGradeAndRemark(Double Totalmarks, String ClassID)
        {

            String SchoolID = new GetUser().SchoolID;
            DataUtil DU = new DataUtil();
            String query = "select cg.GroupID from velveria.ClassCategory cg inner join velveria.Classes c on c.CategoryID=cg.CategoryID  where c.ClassID='" + SqlText(ClassID) + "'";
            String ClassGroupID = DU.fetchSingleValue(query).ToString();

            // Math.Round sends halves to the even neighbour, so both 69.5 and 70.5 are looked up
            // as 70.
            query = "SELECT Grade, Remark FROM velveria.GradingSystem WHERE (ClassGroupID = '" + SqlText(ClassGroupID) + "') AND (MarksTo >= (" + Math.Round(Totalmarks) + ")) AND (MarksFrom <= (" + Math.Round(Totalmarks) + "))";

            DataTable TR = DU.fetchData(query, true);

            if (TR.Rows.Count > 0)
            {
                String[] Remark = new String[2];
                Remark[0] = TR.Rows[0]["Grade"].ToString();
                Remark[1] = TR.Rows[0]["Remark"].ToString();

                return Remark;

            }
            else
            {
                return null;
            }



        }


        /// <summary>
        /// Sums the weighted scores of the score types returned by ScoreTypes.Search for the school
        /// and the class's group. As a side effect, it stores each score type's part through
        /// saveAssessmentDetails. With no score types, the total is 0 and nothing is stored.
        /// </summary>
        public double getTotalMarks(String StudentID, String ClassID, String TermID, String SubjectID)
        {
            double TotalMarks = 0;
            String SchoolID = new GetUser().SchoolID;
            DataUtil DU = new DataUtil();

            String query = "select cg.GroupID from velveria.ClassCategory cg inner join velveria.Classes c on c.CategoryID=cg.CategoryID  where c.ClassID='" + SqlText(ClassID) + "'";
            String ClassGroupID = DU.fetchSingleValue(query).ToString();

            VelveRia.Classes.Data.School.ScoreTypes st = new Data.School.ScoreTypes();
            st.SchoolID = SchoolID;
            st.ClassGroupID = ClassGroupID;
            VelveRia.Classes.Data.School.ScoreTypes[] stItems = VelveRia.Classes.Data.School.ScoreTypes.Search(st);

            if (stItems.Length > 0)
            {
                double ScoreTotal = 0;

                for (int i = 0; i < stItems.Length; i++)
                {

                    // Percentage is the score type's weight; for example, score types weighted 30
                    // and 70 with weighted scores 22.5 and 56 give a total of 78.5.
                    ScoreTotal = getTotalScore(StudentID, ClassID, TermID, SubjectID, ClassGroupID, stItems[i].ScoreTypeID, double.Parse(stItems[i].Percentage.ToString()));
                    TotalMarks += ScoreTotal;
                    saveAssessmentDetails(StudentID, ClassID, TermID, SubjectID, stItems[i].ScoreTypeID, ScoreTotal);

                }


            }



            return TotalMarks;
        }


        /// <summary>
        /// Writes one per-score-type result; Insert runs only when Update throws, so an Update
        /// failure of any kind leads to an insert attempt.
        /// </summary>
        public void saveAssessmentDetails(String StudentID, String ClassID, String TermID, String SubjectID, String ScoreTypeID, double Score)
        {

            String SchoolID = new GetUser().SchoolID;
            VelveRia.Classes.Data.School.ClassAssessmentDetails ad = new Data.School.ClassAssessmentDetails();
            ad.SchoolID = SchoolID;
            ad.StudentID = StudentID;
            ad.ClassID = ClassID;
            ad.TermID = TermID;
            ad.SubjectID = SubjectID;
            ad.ScoreTypeID = ScoreTypeID;
            ad.ScoreTotal = Score;
            try
            {
                ad.Update();
            }
            catch
            {
                ad.Insert();

            }



        }

        /// <summary>
        /// Scales a raw score to a score type's weight. The getScoreMarks stored procedure gives
        /// the raw score, getMarkedOver gives what it is marked over, and the result is score /
        /// marked-over * percentage. For example, 45 out of 60 with weight 30 gives 22.5.
        /// </summary>
        public double getTotalScore(String StudentID, String ClassID, String TermID, String SubjectID, String clID, String ScoreTypeID,
            double percentage)
        {
            String SchoolID = new GetUser().SchoolID;
            DataUtil DU = new DataUtil();
            String[] Param = { "@SchoolID", "@ScoreTypeID", "@TermID", "@ClassID", "@SubjectID", "@StudentID" };
            String[] Value = { SchoolID, ScoreTypeID, TermID, ClassID, SubjectID, StudentID };

            double Score = double.Parse(DU.fetchSingleValue("[velveria].[getScoreMarks]", Param, Value, true).ToString());

            // With no matching exam types this is 0, and double division then gives Infinity, or
            // NaN when the score is also 0, instead of throwing.
            double Marks = getMarkedOver(clID, ScoreTypeID);

            return ((Score / Marks) * percentage);

        }

        /// <summary>
        /// Adds the Percentage of each exam type found for this school, score type and class group;
        /// exam types weighted 20 and 40 give a marked-over value of 60.
        /// </summary>
        private double getMarkedOver(string classGroupID, string scoreTypeID)
        {

            VelveRia.Classes.Data.School.ExamTypes Et = new Data.School.ExamTypes();
            Et.SchoolID = new GetUser().SchoolID;
            Et.ScoreTypeID = scoreTypeID;
            Et.ClassGroupID = classGroupID;

            VelveRia.Classes.Data.School.ExamTypes[] ExItems = VelveRia.Classes.Data.School.ExamTypes.Search(Et);

            double totalPercentage = 0;

            for (int Th = 0; Th < ExItems.Length; Th++)
            {
                totalPercentage += double.Parse(ExItems[Th].Percentage.ToString());

            }

            return totalPercentage;
        }

        /// <summary>
        /// Builds a ClassAssessmentSummary for each assessment record of the class, term and
        /// subject: the total, then a grade and remark from that total, then Update, or Insert if
        /// Update throws. Any other exception, including indexing the null that getGradeAndRemark
        /// returns when no band fits, stops the loop and returns false. Students processed before
        /// that point stay saved.
        /// </summary>
        public bool SaveAssessmentSummary(String ClassID, String TermID, String SubjectID)
        {
            bool Saved = false;
            try
            {
                VelveRia.Classes.Data.School.ClassAssessments sAssess = new Data.School.ClassAssessments();

                String SchoolID = new GetUser().SchoolID;
                sAssess.SchoolID = SchoolID;
                sAssess.ClassID = ClassID;
                sAssess.SubjectID = SubjectID;
                sAssess.TermID = TermID;

                VelveRia.Classes.Data.School.ClassAssessments[] CaItem = VelveRia.Classes.Data.School.ClassAssessments.Search(sAssess);

                VelveRia.Classes.Data.School.ClassAssessmentSummary csSumm = new Data.School.ClassAssessmentSummary();

                // One summary object is reused for every student; each pass overwrites its key
                // fields and results before saving.
                for (int Ca = 0; Ca < CaItem.Length; Ca++)
                {
                    csSumm.SchoolID = SchoolID;
                    csSumm.StudentID = CaItem[Ca].StudentID;
                    csSumm.TermID = TermID;
                    csSumm.ClassID = ClassID;
                    csSumm.SubjectID = SubjectID;
                    csSumm.TotalMarks = getTotalMarks(CaItem[Ca].StudentID, ClassID, TermID, SubjectID);
                    csSumm.Grade = getGradeAndRemark(double.Parse(csSumm.TotalMarks.ToString()), ClassID)[0];
                    csSumm.Remarks = getGradeAndRemark(double.Parse(csSumm.TotalMarks.ToString()), ClassID)[1];
                   
                    try
                    {
                        csSumm.Update();
                    }
                    catch
                    {
                        csSumm.Insert();
                    }

                }


                Saved = true;
            }
            catch
            {
                Saved = false;
            }


            return Saved;
        }

        /// <summary>
        /// True when at least one summary row exists for the school, class, term and subject,
        /// meaning the summary step has saved results for them.
        /// </summary>
        public bool IsConfirmed(String ClassID, String TermID, String SubjectID)
        {
            bool confirmed = true;
            VelveRia.Classes.Data.School.ClassAssessmentSummary csSumm = new Data.School.ClassAssessmentSummary();

            String SchoolID = new GetUser().SchoolID;
            csSumm.SchoolID = SchoolID;
            csSumm.ClassID = ClassID;
            csSumm.TermID = TermID;
            csSumm.SubjectID = SubjectID;

            VelveRia.Classes.Data.School.ClassAssessmentSummary[] csItems =
                VelveRia.Classes.Data.School.ClassAssessmentSummary.Search(csSumm);

            if (csItems.Length > 0)
            {
                confirmed = true;
            }
            else
            {
                confirmed = false;
            }

            return confirmed;
        }


        /// <summary>
        /// Ranks the class's students in a subject by TotalMarks, highest first, and writes the
        /// number and suffix into ClassPosition. Tied totals share a position, and the next lower
        /// total takes its row number plus one. Returns false when there are no rows or when any
        /// step throws; rows updated before a failure keep their new positions.
        /// </summary>
        public bool generateSubjectPositions(String ClassID, String TermID, String SubjectID)
        {

            String SchoolID = new GetUser().SchoolID;
            bool Generated = false;

            try
            {
                String Query = "select StudentID,TotalMarks from velveria.ClassAssessmentSummary  where SchoolID='" + SqlText(SchoolID) + "' and ClassID='" + SqlText(ClassID) + "' and TermID='" + SqlText(TermID) + "' and SubjectID='" + SqlText(SubjectID) + "' order by TotalMarks desc";

                DataUtil DU = new DataUtil();
                DataTable DT = DU.fetchData(Query, true);

                if (DT.Rows.Count > 0)
                {

                    VelveRia.Classes.Data.School.ClassAssessmentSummary sumT = VelveRia.Classes.Data.School.ClassAssessmentSummary.Get(SchoolID, DT.Rows[0]["StudentID"].ToString(), TermID, ClassID, SubjectID);

                    // a holds the previous row's total and i the position last given; the first
                    // row is always 1ST.
                    double b = 0, a = 0;
                    a = double.Parse(DT.Rows[0]["TotalMarks"].ToString());
                    String pfx = getPositionPrefex(1);
                    sumT.ClassPosition = "1" + pfx;
                    sumT.Update();
                    int row = 1;
                    int i = 1;

                    // Tracing totals 90, 80, 80, 70: row 1 is below 90 so i becomes 2; row 2
                    // equals 80 so i stays 2; row 3 is below so i becomes 4, giving 1ST, 2ND, 2ND,
                    // 4TH.
                    for (; row < DT.Rows.Count; row++)
                    {
                        b = double.Parse(DT.Rows[row]["TotalMarks"].ToString());
                        if (a > b) // if Total previous total is greater than total current total.
                        {
                            i = row;// storing current index of new total. 
                            i++;
                        }

                        a = b;
                        sumT = VelveRia.Classes.Data.School.ClassAssessmentSummary.Get(SchoolID, DT.Rows[row]["StudentID"].ToString(), TermID, ClassID, SubjectID);
                        pfx = getPositionPrefex(i);
                        sumT.ClassPosition = i.ToString() + pfx;
                        sumT.Update();



                    }
                    Generated = true;

                }
            }
            catch
            {
                Generated = false;
            }
            return Generated;

        }

        /// <summary>
        /// Uses the same ranking as generateSubjectPositions, but over every class in the given
        /// class's category, writing LevelPosition. Each row's own ClassID is used to fetch its
        /// summary. The value returned is genClassMarks' result for the given class and term, which
        /// runs after the ranking whatever the ranking's outcome.
        /// </summary>
        public bool generateLevelPositions(String ClassID, String TermID, String SubjectID)
        {

            String SchoolID = new GetUser().SchoolID;
            bool Generated = false;

            try
            {
                // The sub-select takes the category of the given class, so students in all classes
                // of that category are ranked together.
                String Query = "select cs.StudentID,cs.TotalMarks,cs.ClassID "+
                    " from velveria.ClassAssessmentSummary cs inner join velveria.Classes cc on cc.ClassID=cs.ClassID "+
                    "where cc.CategoryID=(Select cat.CategoryID from velveria.Classes cat where cat.ClassID='" + SqlText(ClassID) + "') and cs.SchoolID='" + SqlText(SchoolID) + "' and cs.TermID='" + SqlText(TermID) + "' and cs.SubjectID='" + SqlText(SubjectID) + "' order by cs.TotalMarks desc";

                DataUtil DU = new DataUtil();
                DataTable DT = DU.fetchData(Query, true);

                if (DT.Rows.Count > 0)
                {

                    VelveRia.Classes.Data.School.ClassAssessmentSummary sumT = VelveRia.Classes.Data.School.ClassAssessmentSummary.Get(SchoolID, DT.Rows[0]["StudentID"].ToString(), TermID, DT.Rows[0]["ClassID"].ToString(), SubjectID);

                    double b = 0, a = 0;
                    a = double.Parse(DT.Rows[0]["TotalMarks"].ToString());
                    String pfx =getPositionPrefex(1);
                    sumT.LevelPosition = "1" + pfx;
                    sumT.Update();
                    int row = 1;
                    int i = 1;

                    for (; row < DT.Rows.Count; row++)
                    {
                        b = double.Parse(DT.Rows[row]["TotalMarks"].ToString());
                        if (a > b) // if Total previous total is greater than total current total.
                        {
                            i = row;// storing current index of new total. 
                            i++;
                        }

                        a = b;
                        sumT = VelveRia.Classes.Data.School.ClassAssessmentSummary.Get(SchoolID, DT.Rows[row]["StudentID"].ToString(), TermID, DT.Rows[row]["ClassID"].ToString(), SubjectID);
                        pfx = getPositionPrefex(i);
                        sumT.LevelPosition = i.ToString() + pfx;
                        sumT.Update();



                    }
                    Generated = true;
                }

            }
            catch
            {
                Generated = false;
            }

            return genClassMarks(ClassID, TermID);
        }

        /// <summary>
        /// Sums each student's subject TotalMarks for the class and term into an
        /// OverallLevelSummary row with the class's CategoryID, then updates that row, or inserts
        /// it if Update throws. When the class has no subject summaries for the term, it instead
        /// deletes the class's existing overall rows for that term. Returns false if anything
        /// throws.
        /// </summary>
        public bool genClassMarks(String ClassID, String TermID)
        {

            String SchoolID = new GetUser().SchoolID;
            bool Generated = false;
            try
            {
                String Query = "select cs.StudentID,sum(cs.TotalMarks) as marks,cc.CategoryID "+
                    " from velveria.ClassAssessmentSummary cs inner join velveria.Classes cc on cc.ClassID=cs.ClassID "+
                    "where cs.ClassID='" + SqlText(ClassID) + "' and cs.SchoolID='" + SqlText(SchoolID) + "' and cs.TermID='" + SqlText(TermID) + "' group by cs.StudentID,cc.CategoryID  ";

                DataUtil DU = new DataUtil();
                DataTable DT = DU.fetchData(Query, true);
                VelveRia.Classes.Data.School.OverallLevelSummary sum = new Data.School.OverallLevelSummary();
                if (DT.Rows.Count > 0)
                {

                    // For example, a student with subject totals 78.5, 64 and 90 gets an overall
                    // TotalMarks of 232.5; one summary object is reused across students.
                    for (int i = 0; i < DT.Rows.Count; i++)
                    {
                        sum.SchoolID = SchoolID;
                        sum.StudentID = DT.Rows[i]["StudentID"].ToString();
                        sum.TermID = TermID;
                        sum.ClassID = ClassID;
                        sum.TotalMarks = double.Parse(DT.Rows[i]["marks"].ToString());
                        sum.CatID = DT.Rows[i]["CategoryID"].ToString();
                        try
                        {
                            sum.Update();
                        }
                        catch
                        {
                            sum.Insert();
                        }
                    }
                }
                else
                {
                    VelveRia.Classes.Data.School.OverallLevelSummary sumL = new Data.School.OverallLevelSummary();
                    sumL.SchoolID = SchoolID;
                    sumL.ClassID = ClassID;
                    sumL.TermID = TermID;

                    VelveRia.Classes.Data.School.OverallLevelSummary[] items = VelveRia.Classes.Data.School.OverallLevelSummary.Search(sumL);
                    
                    for (int i = 0; i < items.Length; i++)
                    {
                        items[i].Delete();
                    }
                    
                }
                Generated = true;
            }
            catch
            {
                Generated = false;
            }
            return Generated;
            
        }
         
        /// <summary>
        /// Removes one subject's results for the class and term: first all ClassAssessmentSummary
        /// rows, then all ClassAssessmentDetails rows. It then re-ranks level positions across the
        /// category without the deleted rows and rebuilds the class's overall totals. Returns false
        /// if anything before the final step throws.
        /// </summary>
        public bool releaseAssessment(String ClassID, String TermID, String SubjectID)
        {

            String SchoolID = new GetUser().SchoolID;
            VelveRia.Classes.Data.School.ClassAssessmentSummary sumT = new Data.School.ClassAssessmentSummary();

            try
            {
                sumT.SchoolID = SchoolID;
                sumT.TermID = TermID;
                sumT.ClassID = ClassID;
                sumT.SubjectID = SubjectID;

                VelveRia.Classes.Data.School.ClassAssessmentSummary[] sumItems = VelveRia.Classes.Data.School.ClassAssessmentSummary.Search(sumT);

                for(int t=0; t<sumItems.Length;t++ )
                {
                    sumItems[t].Delete();
                }

                VelveRia.Classes.Data.School.ClassAssessmentDetails csd = new Data.School.ClassAssessmentDetails();
                csd.SchoolID = SchoolID;
                csd.TermID = TermID;
                csd.ClassID = ClassID;
                csd.SubjectID = SubjectID;

                VelveRia.Classes.Data.School.ClassAssessmentDetails[] csdItems = VelveRia.Classes.Data.School.ClassAssessmentDetails.Search(csd);

                for (int t = 0; t < csdItems.Length; t++)
                {
                    csdItems[t].Delete();
                }

                // The level ranking reads only the summary rows still present, so it must follow
                // the deletes above; its return value is not checked.
                generateLevelPositions(ClassID, TermID, SubjectID);
            }
            catch
            {

                return false;
            }


            // genClassMarks now totals the remaining subjects, or deletes the class's overall rows
            // for the term when none remain.
            return genClassMarks(ClassID, TermID);

        }


        /// <summary>
        /// Ranks students in a general exam by Marks within one class and term, writing
        /// ClassPosition with the same tie rule as the subject ranking. The GetUser call and the
        /// query text come before the try, so failures there propagate, while failures in fetching
        /// or updating return false.
        /// </summary>
        public bool generateGenExClassPosition(String classID, String termID, String examID)
        {

            bool Generated = false;

            String SchoolID = new GetUser().SchoolID;


            String Query = "select StudentID, Marks from velveria.GenExamMarks  where SchoolID='" + SqlText(SchoolID) + "' and ClassID='" + SqlText(classID) + "' and TermID='" + SqlText(termID) + "' and ExamID='" + SqlText(examID) + "' order by Marks desc";

            DataUtil DU = new DataUtil();
            try
            {
                DataTable DT = DU.fetchData(Query, true);

                if (DT.Rows.Count > 0)
                {

                    // GenExamMarks records are fetched by school, student, term and exam, without
                    // the class.
                    VelveRia.Classes.Data.School.GenExamMarks sumT = VelveRia.Classes.Data.School.GenExamMarks.Get(SchoolID, DT.Rows[0]["StudentID"].ToString(), termID, examID);

                    double b = 0, a = 0;
                    a = double.Parse(DT.Rows[0]["Marks"].ToString());
                    String pfx = getPositionPrefex(1);
                    sumT.ClassPosition = "1" + pfx;
                    sumT.Update();
                    int row = 1;
                    int i = 1;

                    for (; row < DT.Rows.Count; row++)
                    {
                        b = double.Parse(DT.Rows[row]["Marks"].ToString());
                        if (a > b) // if Total previous total is greater than total current total.
                        {
                            i = row;// storing current index of new total. 
                            i++;
                        }

                        a = b;
                        sumT = VelveRia.Classes.Data.School.GenExamMarks.Get(SchoolID, DT.Rows[row]["StudentID"].ToString(), termID, examID);
                        pfx = getPositionPrefex(i);
                        sumT.ClassPosition = i.ToString() + pfx;
                        sumT.Update();



                    }
                    Generated = true;
                }
            }
            catch
            {
                Generated = false;
            }


            return Generated;
        }
        /// <summary>
        /// Ranks a general exam across levels: students from every class in the given class's
        /// category are ranked together by Marks into LevelPosition, with ties sharing a position
        /// as above.
        /// </summary>
        public bool generateGenExLevelPosition(String classID, String termID, String examID)
        {


            String SchoolID= new GetUser().SchoolID;
            bool Generated = false;

            String Query = "select cs.StudentID,cs.Marks,cs.ClassID "+
                " from velveria.GenExamMarks cs inner join velveria.Classes cc on cc.ClassID=cs.ClassID " +
                "where cc.CategoryID=(Select cat.CategoryID from velveria.Classes cat where cat.ClassID='" + SqlText(classID) + "') and cs.SchoolID='" + SqlText(SchoolID) + "' and cs.TermID='" + SqlText(termID) + "' and cs.ExamID='" + SqlText(examID) + "' order by cs.Marks desc";

            DataUtil DU = new DataUtil();
            try
            {
                DataTable DT = DU.fetchData(Query, true);

                if (DT.Rows.Count > 0)
                {

                    VelveRia.Classes.Data.School.GenExamMarks sumT = VelveRia.Classes.Data.School.GenExamMarks.Get(SchoolID, DT.Rows[0]["StudentID"].ToString(), termID, examID);

                    double b = 0, a = 0;
                    a = double.Parse(DT.Rows[0]["Marks"].ToString());
                    String pfx = getPositionPrefex(1);
                    sumT.LevelPosition = "1" + pfx;
                    sumT.Update();
                    int row = 1;
                    int i = 1;

                    for (; row < DT.Rows.Count; row++)
                    {
                        b = double.Parse(DT.Rows[row]["Marks"].ToString());
                        if (a > b) // if Total previous total is greater than total current total.
                        {
                            i = row;// storing current index of new total. 
                            i++;
                        }

                        a = b;
                        sumT = VelveRia.Classes.Data.School.GenExamMarks.Get(SchoolID, DT.Rows[row]["StudentID"].ToString(), termID, examID);
                        pfx = getPositionPrefex(i);
                        sumT.LevelPosition = i.ToString() + pfx;
                        sumT.Update();



                    }
                    Generated = true;
                }

            }
            catch
            {
                Generated = false;
            }

            return Generated;
        }

        public TerminalReportManager()
        {
        }
    }
}
