-- Hand-written procedures the code calls (class lists, fees, assessments, attendance, photos,
-- library lists). Parameters keep the callers' names and default to NULL; callers that send every
-- value as a string (DataUtil) get text parameters, read here as the type they stand for. Inside
-- the bodies parameters are written function.parameter, so they never meet a column of that name.

-- A boarding filter as the callers send it: NULL or '' for any, 'True'/'Boarding' for boarders,
-- 'False'/'Day' for day students.
CREATE FUNCTION velveria.boardingflag(boarding text) RETURNS boolean
LANGUAGE sql IMMUTABLE AS $$
    SELECT CASE WHEN coalesce(boarding, '') = '' THEN NULL
                ELSE lower(boarding) IN ('true', '1', 'yes', 'boarding') END
$$;

-- ---------------------------------------------------------------- classes and students

-- The program of a class ('' when it has none), as one value.
CREATE FUNCTION velveria.classprogramid(classid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (programid text) LANGUAGE sql STABLE AS $$
    SELECT coalesce((SELECT c.programid FROM velveria.classes c
                      WHERE c.classid = classprogramid.classid::citext
                        AND c.schoolid = classprogramid.schoolid::citext), '')
$$;

-- The other classes of the same program (all other classes when no program is given).
CREATE FUNCTION velveria.getprogramclasses(classid text DEFAULT NULL, schoolid text DEFAULT NULL,
                                           programid text DEFAULT NULL)
RETURNS TABLE (classid citext, classname citext, programid citext) LANGUAGE sql STABLE AS $$
    SELECT c.classid, c.classname, c.programid
    FROM velveria.classes c
    WHERE c.schoolid = getprogramclasses.schoolid::citext
      AND c.classid <> coalesce(getprogramclasses.classid, '')::citext
      AND (getprogramclasses.programid IS NULL OR c.programid = getprogramclasses.programid::citext)
    ORDER BY c.sortindex, c.classname
$$;

-- Students placed in the current term, filtered by student, class and dormitory (@Boarding carries
-- a DormID here: the dormitory lists use the same procedure).
CREATE FUNCTION velveria.getcurrentclasslist(schoolid text DEFAULT NULL, studentid text DEFAULT NULL,
                                             class text DEFAULT NULL, boarding text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, gender citext, classid citext, classname citext,
               dormid citext, dormitory citext, scholarshipid citext, name citext,
               dateassigned timestamp, termid citext, termname citext, academicyear citext)
LANGUAGE sql STABLE AS $$
    SELECT s.studentid, velveria.fullname(s.surname, s.firstname, s.othername), s.gender, sc.classid,
           c.classname, sc.dormid, d.dormitory, sc.scholarshipid, sh.name, sc.dateassigned, sc.termid,
           t.termname, y.academicyear
    FROM velveria.studentclasses sc
    JOIN velveria.term t ON t.schoolid = sc.schoolid AND t.termid = sc.termid AND t.iscurrent
    JOIN pupil.students s ON s.schoolid = sc.schoolid AND s.studentid = sc.studentid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    LEFT JOIN velveria.classes c ON c.schoolid = sc.schoolid AND c.classid = sc.classid
    LEFT JOIN velveria.dormitory d ON d.schoolid = sc.schoolid AND d.dormid = sc.dormid
    LEFT JOIN velveria.scholarships sh ON sh.schoolid = sc.schoolid AND sh.scholarshipid = sc.scholarshipid
    WHERE sc.schoolid = getcurrentclasslist.schoolid::citext
      AND (getcurrentclasslist.studentid IS NULL OR sc.studentid = getcurrentclasslist.studentid::citext)
      AND (getcurrentclasslist.class IS NULL OR sc.classid = getcurrentclasslist.class::citext)
      AND (getcurrentclasslist.boarding IS NULL OR sc.dormid = getcurrentclasslist.boarding::citext)
    ORDER BY 2
$$;

-- The students of a class in a term, day or boarding.
CREATE FUNCTION velveria.stdclasslist(schoolid text DEFAULT NULL, classid text DEFAULT NULL,
                                      termid text DEFAULT NULL, boarding text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, classid citext, termid citext, dayboarding text)
LANGUAGE sql STABLE AS $$
    SELECT s.studentid, velveria.fullname(s.surname, s.firstname, s.othername), sc.classid, sc.termid,
           velveria.dayboarding(sc.dormid)
    FROM velveria.studentclasses sc
    JOIN pupil.students s ON s.schoolid = sc.schoolid AND s.studentid = sc.studentid
    WHERE sc.schoolid = stdclasslist.schoolid::citext
      AND sc.classid = stdclasslist.classid::citext
      AND sc.termid = stdclasslist.termid::citext
      AND (velveria.boardingflag(stdclasslist.boarding) IS NULL
           OR velveria.boardingflag(stdclasslist.boarding) = (velveria.dayboarding(sc.dormid) = 'Boarding'))
    ORDER BY 2
$$;

-- The students a class had in the previous term, to be placed for the current one: Present tells
-- whether the student is already placed in the current term.
CREATE FUNCTION velveria.getclasslist(schoolid text DEFAULT NULL, classid text DEFAULT NULL,
                                      prevtermid text DEFAULT NULL, currenttermid text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, gender citext, classid citext, dormid citext,
               scholarshipid citext, present boolean)
LANGUAGE sql STABLE AS $$
    SELECT s.studentid, velveria.fullname(s.surname, s.firstname, s.othername), s.gender, sc.classid,
           sc.dormid, sc.scholarshipid,
           EXISTS (SELECT 1 FROM velveria.studentclasses n
                    WHERE n.schoolid = sc.schoolid AND n.studentid = sc.studentid
                      AND n.termid = getclasslist.currenttermid::citext)
    FROM velveria.studentclasses sc
    JOIN pupil.students s ON s.schoolid = sc.schoolid AND s.studentid = sc.studentid
    WHERE sc.schoolid = getclasslist.schoolid::citext
      AND sc.classid = getclasslist.classid::citext
      AND sc.termid = getclasslist.prevtermid::citext
    ORDER BY 2
$$;

-- The student's latest status and whether it allows registration.
CREATE FUNCTION velveria.getstdstatus(schoolid text DEFAULT NULL, studentid text DEFAULT NULL)
RETURNS TABLE (studentid citext, statusid citext, statusname citext, allow_reg boolean)
LANGUAGE sql STABLE AS $$
    SELECT st.studentid, st.statusid, ss.statusname, ss.allow_reg
    FROM velveria.studentstatuses st
    JOIN velveria.studentstatussetup ss ON ss.statusid = st.statusid
         AND ss.schoolid = getstdstatus.schoolid::citext
    WHERE st.studentid = getstdstatus.studentid::citext
    ORDER BY st.effectivefrom DESC NULLS LAST
    LIMIT 1
$$;

-- The classes and subjects the teacher takes this school year (the page's grid is keyed by Teacher_ID).
CREATE FUNCTION velveria.currentteachersubjects(schoolid text DEFAULT NULL, teacherid text DEFAULT NULL)
RETURNS TABLE (teacher_id citext, classid citext, classname citext, subjectid citext, subjectname citext)
LANGUAGE sql STABLE AS $$
    SELECT t.teacher_id, t.class_id, c.classname, t.course_id, sub.subjectname
    FROM velveria.currentteachers t
    LEFT JOIN velveria.classes c ON c.schoolid = t.school_id AND c.classid = t.class_id
    LEFT JOIN velveria.subjects sub ON sub.schoolid = t.school_id AND sub.subjectid = t.course_id
    WHERE t.school_id = currentteachersubjects.schoolid::citext
      AND t.teacher_id = currentteachersubjects.teacherid::citext
    ORDER BY c.classname, sub.subjectname
$$;

-- ---------------------------------------------------------------- attendance

-- The class's students in the current term with their attendance on the day (not yet taken:
-- no AttendanceID, Present false).
CREATE FUNCTION velveria.getattendance(schoolid text DEFAULT NULL, classid text DEFAULT NULL,
                                       date text DEFAULT NULL, studentid text DEFAULT NULL)
RETURNS TABLE (attendanceid citext, studentid citext, studentname text, classid citext, termid citext,
               present boolean, date timestamp)
LANGUAGE sql STABLE AS $$
    SELECT a.attendanceid, s.studentid, velveria.fullname(s.surname, s.firstname, s.othername),
           sc.classid, sc.termid, coalesce(a.present, false), coalesce(a.date, getattendance.date::timestamp)
    FROM velveria.studentclasses sc
    JOIN velveria.term t ON t.schoolid = sc.schoolid AND t.termid = sc.termid AND t.iscurrent
    JOIN pupil.students s ON s.schoolid = sc.schoolid AND s.studentid = sc.studentid
    LEFT JOIN velveria.attendance a ON a.schoolid = sc.schoolid AND a.studentid = sc.studentid
         AND a.classid = sc.classid AND a.date::date = getattendance.date::date
    WHERE sc.schoolid = getattendance.schoolid::citext
      AND sc.classid = getattendance.classid::citext
      AND (getattendance.studentid IS NULL OR sc.studentid = getattendance.studentid::citext)
    ORDER BY 3
$$;

-- The staff with their attendance on the day.
CREATE FUNCTION velveria.getstaffattendance(schoolid text DEFAULT NULL, date text DEFAULT NULL,
                                            teacherid text DEFAULT NULL)
RETURNS TABLE (attendanceid citext, teacherid citext, teachername text, firstname citext, lastname citext,
               middlename citext, present boolean, date timestamp)
LANGUAGE sql STABLE AS $$
    SELECT a.attendanceid, s.teacherid, velveria.fullname(s.surname, s.firstname, s.othernames),
           s.firstname, s.surname, s.othernames, coalesce(a.present, false),
           coalesce(a.date, getstaffattendance.date::timestamp)
    FROM velveria.staff s
    LEFT JOIN velveria.staffattendance a ON a.schoolid = s.schoolid AND a.teacherid = s.teacherid
         AND a.date::date = getstaffattendance.date::date
    WHERE s.schoolid = getstaffattendance.schoolid::citext
      AND coalesce(s.deleted, false) = false
      AND (getstaffattendance.teacherid IS NULL OR s.teacherid = getstaffattendance.teacherid::citext)
    ORDER BY 3
$$;

-- ---------------------------------------------------------------- assessments

-- The class's students in the term with their mark for the exam type and subject (AssessmentID
-- empty while there is none). For one student, only a recorded mark is returned.
CREATE FUNCTION velveria.getassessment(schoolid text DEFAULT NULL, classid text DEFAULT NULL,
                                       examtypeid text DEFAULT NULL, subjectid text DEFAULT NULL,
                                       termid text DEFAULT NULL, studentid text DEFAULT NULL)
RETURNS TABLE (assessmentid citext, studentid citext, studentname text, mark double precision,
               assessmentdate timestamp)
LANGUAGE sql STABLE AS $$
    SELECT a.assessmentid, s.studentid, velveria.fullname(s.surname, s.firstname, s.othername),
           a.mark, a.assessmentdate
    FROM velveria.studentclasses sc
    JOIN pupil.students s ON s.schoolid = sc.schoolid AND s.studentid = sc.studentid
    LEFT JOIN velveria.classassessments a ON a.schoolid = sc.schoolid AND a.studentid = sc.studentid
         AND a.classid = sc.classid AND a.termid = sc.termid
         AND a.examtypeid = getassessment.examtypeid::citext AND a.subjectid = getassessment.subjectid::citext
    WHERE sc.schoolid = getassessment.schoolid::citext
      AND sc.classid = getassessment.classid::citext
      AND sc.termid = getassessment.termid::citext
      AND (getassessment.studentid IS NULL
           OR (sc.studentid = getassessment.studentid::citext AND a.mark IS NOT NULL))
    ORDER BY 3
$$;

-- The same for a general exam.
CREATE FUNCTION velveria.getgenassessment(schoolid text DEFAULT NULL, classid text DEFAULT NULL,
                                          examid text DEFAULT NULL, termid text DEFAULT NULL,
                                          studentid text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, examid citext, marks double precision)
LANGUAGE sql STABLE AS $$
    SELECT s.studentid, velveria.fullname(s.surname, s.firstname, s.othername), m.examid, m.marks
    FROM velveria.studentclasses sc
    JOIN pupil.students s ON s.schoolid = sc.schoolid AND s.studentid = sc.studentid
    LEFT JOIN velveria.genexammarks m ON m.schoolid = sc.schoolid AND m.studentid = sc.studentid
         AND m.termid = sc.termid AND m.examid = getgenassessment.examid::citext
    WHERE sc.schoolid = getgenassessment.schoolid::citext
      AND sc.classid = getgenassessment.classid::citext
      AND sc.termid = getgenassessment.termid::citext
      AND (getgenassessment.studentid IS NULL
           OR (sc.studentid = getgenassessment.studentid::citext AND m.marks IS NOT NULL))
    ORDER BY 2
$$;

-- The student's raw marks in a subject, summed over the exam types of one score type.
CREATE FUNCTION velveria.getscoremarks(schoolid text DEFAULT NULL, scoretypeid text DEFAULT NULL,
                                       termid text DEFAULT NULL, classid text DEFAULT NULL,
                                       subjectid text DEFAULT NULL, studentid text DEFAULT NULL)
RETURNS TABLE (marks double precision) LANGUAGE sql STABLE AS $$
    SELECT coalesce(sum(a.mark), 0)
    FROM velveria.classassessments a
    JOIN velveria.examtypes e ON e.schoolid = a.schoolid AND e.examtypeid = a.examtypeid
    WHERE a.schoolid = getscoremarks.schoolid::citext
      AND e.scoretypeid = getscoremarks.scoretypeid::citext
      AND a.termid = getscoremarks.termid::citext
      AND a.classid = getscoremarks.classid::citext
      AND a.subjectid = getscoremarks.subjectid::citext
      AND a.studentid = getscoremarks.studentid::citext
$$;

-- Marks of a class in a term from the assessment table, by student, exam and subject.
CREATE FUNCTION velveria.getmarksforclass(classid text DEFAULT NULL, termid text DEFAULT NULL,
                                          studentname text DEFAULT NULL, examtype text DEFAULT NULL,
                                          coursename text DEFAULT NULL)
RETURNS TABLE (assessmentid citext, studentid citext, studentname text, courseid citext, coursename citext,
               exam_name citext, examtype citext, marks numeric, date timestamp, schoolid citext,
               termid citext, term citext, academicyear citext)
LANGUAGE sql STABLE AS $$
    SELECT a.assessment_id, a.student_id, velveria.fullname(s.surname, s.firstname, s.othername),
           a.courseid, sub.subjectname, x.exam_name, e.examtype, a.marks, a.date, a.school_id, a.termid,
           t.termname, y.academicyear
    FROM velveria.assessment a
    JOIN velveria.studentclasses sc ON sc.schoolid = a.school_id AND sc.studentid = a.student_id
         AND sc.termid = a.termid
    LEFT JOIN pupil.students s ON s.schoolid = a.school_id AND s.studentid = a.student_id
    LEFT JOIN velveria.subjects sub ON sub.schoolid = a.school_id AND sub.subjectid = a.courseid
    LEFT JOIN velveria.classexams x ON x.school_id = a.school_id AND x.exam_id = a.exam_id
    LEFT JOIN velveria.examtypes e ON e.schoolid = a.school_id AND e.examtypeid = x.examtype_id
    LEFT JOIN velveria.term t ON t.schoolid = a.school_id AND t.termid = a.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    WHERE sc.classid = getmarksforclass.classid::citext
      AND a.termid = getmarksforclass.termid::citext
      AND (getmarksforclass.studentname IS NULL
           OR velveria.fullname(s.surname, s.firstname, s.othername)::citext LIKE '%' || getmarksforclass.studentname || '%')
      AND (getmarksforclass.examtype IS NULL OR e.examtype = getmarksforclass.examtype::citext)
      AND (getmarksforclass.coursename IS NULL OR sub.subjectname = getmarksforclass.coursename::citext)
    ORDER BY 3, 5
$$;

-- A student's marks from the assessment table.
CREATE FUNCTION velveria.getstudentassessmentdetails(studentid text DEFAULT NULL)
RETURNS TABLE (assessmentid citext, studentid citext, courseid citext, coursename citext, exam_name citext,
               marks numeric, date timestamp, termid citext, term citext, academicyear citext)
LANGUAGE sql STABLE AS $$
    SELECT a.assessment_id, a.student_id, a.courseid, sub.subjectname, x.exam_name, a.marks, a.date,
           a.termid, t.termname, y.academicyear
    FROM velveria.assessment a
    LEFT JOIN velveria.subjects sub ON sub.schoolid = a.school_id AND sub.subjectid = a.courseid
    LEFT JOIN velveria.classexams x ON x.school_id = a.school_id AND x.exam_id = a.exam_id
    LEFT JOIN velveria.term t ON t.schoolid = a.school_id AND t.termid = a.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    WHERE a.student_id = getstudentassessmentdetails.studentid::citext
    ORDER BY a.date, sub.subjectname
$$;

CREATE FUNCTION velveria.updateassessmentmarks(marks numeric DEFAULT NULL, studentid text DEFAULT NULL,
                                               termid text DEFAULT NULL, schoolid text DEFAULT NULL,
                                               courseid text DEFAULT NULL, assessmentid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (
        UPDATE velveria.assessment a SET marks = updateassessmentmarks.marks
        WHERE a.assessment_id = updateassessmentmarks.assessmentid::citext
          AND a.student_id = updateassessmentmarks.studentid::citext
          AND a.termid = updateassessmentmarks.termid::citext
          AND a.school_id = updateassessmentmarks.schoolid::citext
          AND a.courseid = updateassessmentmarks.courseid::citext
        RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

-- ---------------------------------------------------------------- fees and fund

-- The fees set for a term, one row per class and day/boarding rate.
CREATE FUNCTION velveria.gettermfees(schoolid text DEFAULT NULL, term text DEFAULT NULL,
                                     class text DEFAULT NULL, boarding text DEFAULT NULL)
RETURNS TABLE (termid citext, termname citext, academicyear citext, classid citext, classname citext,
               boarding boolean, totalbill double precision)
LANGUAGE sql STABLE AS $$
    SELECT f.termid, t.termname, y.academicyear, f.classid, c.classname, f.boarding, sum(f.amount)
    FROM velveria.feessetup f
    LEFT JOIN velveria.term t ON t.schoolid = f.schoolid AND t.termid = f.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    LEFT JOIN velveria.classes c ON c.schoolid = f.schoolid AND c.classid = f.classid
    WHERE f.schoolid = gettermfees.schoolid::citext
      AND f.termid = gettermfees.term::citext
      AND (gettermfees.class IS NULL OR f.classid = gettermfees.class::citext)
      AND (velveria.boardingflag(gettermfees.boarding) IS NULL
           OR f.boarding = velveria.boardingflag(gettermfees.boarding))
    GROUP BY f.termid, t.termname, y.academicyear, f.classid, c.classname, c.sortindex, f.boarding
    ORDER BY c.sortindex, c.classname, f.boarding
$$;

-- The fee items of a class for a term at the day or boarding rate.
CREATE FUNCTION velveria.getclassfees(schoolid text DEFAULT NULL, term text DEFAULT NULL,
                                      classid text DEFAULT NULL, boarding text DEFAULT NULL)
RETURNS TABLE (feesitemid citext, itemname citext, amount double precision, schoolid citext,
               boarding boolean, termid citext, classid citext, termname citext, academicyear citext,
               classname citext, info citext, begindate timestamp)
LANGUAGE sql STABLE AS $$
    SELECT f.feesitemid, i.itemname, f.amount, f.schoolid, f.boarding, f.termid, f.classid, t.termname,
           y.academicyear, c.classname, b.info, n.begindate
    FROM velveria.feessetup f
    LEFT JOIN velveria.feesitems i ON i.schoolid = f.schoolid AND i.feesitemid = f.feesitemid
    LEFT JOIN velveria.term t ON t.schoolid = f.schoolid AND t.termid = f.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    LEFT JOIN velveria.classes c ON c.schoolid = f.schoolid AND c.classid = f.classid
    LEFT JOIN myfinance.billinfo b ON b.schoolid = f.schoolid
    LEFT JOIN velveria.nexttermbegins n ON n.schoolid = f.schoolid AND n.termid = f.termid
    WHERE f.schoolid = getclassfees.schoolid::citext
      AND f.termid = getclassfees.term::citext
      AND f.classid = getclassfees.classid::citext
      AND (velveria.boardingflag(getclassfees.boarding) IS NULL
           OR f.boarding = velveria.boardingflag(getclassfees.boarding))
    ORDER BY i.priority, i.itemname
$$;

-- The class's fee items for the term: ID, name and amount first (the payment code adds rows by
-- position).
CREATE FUNCTION myfinance.classfessitems(schoolid text DEFAULT NULL, classid text DEFAULT NULL,
                                         termid text DEFAULT NULL, boarding text DEFAULT NULL)
RETURNS TABLE (feesitemid citext, itemname citext, amount double precision)
LANGUAGE sql STABLE AS $$
    SELECT g.feesitemid, g.itemname, g.amount
    FROM velveria.getclassfees(classfessitems.schoolid, classfessitems.termid, classfessitems.classid,
                               classfessitems.boarding) g
$$;

-- The fund's items for a term.
CREATE FUNCTION velveria.getfund(schoolid text DEFAULT NULL, term text DEFAULT NULL)
RETURNS TABLE (feesitemid citext, itemname citext, amount double precision, schoolid citext, termid citext,
               termname citext, academicyear citext, info citext, begindate timestamp)
LANGUAGE sql STABLE AS $$
    SELECT f.feesitemid, i.itemname, f.amount, f.schoolid, f.termid, t.termname, y.academicyear, b.info,
           n.begindate
    FROM velveria.fundsetup f
    LEFT JOIN velveria.funditems i ON i.schoolid = f.schoolid AND i.feesitemid = f.feesitemid
    LEFT JOIN velveria.term t ON t.schoolid = f.schoolid AND t.termid = f.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    LEFT JOIN myfinance.fundbillinfo b ON b.schoolid = f.schoolid
    LEFT JOIN velveria.nexttermbegins n ON n.schoolid = f.schoolid AND n.termid = f.termid
    WHERE f.schoolid = getfund.schoolid::citext AND f.termid = getfund.term::citext
    ORDER BY i.priority, i.itemname
$$;

CREATE FUNCTION myfinance.termfunditems(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (feesitemid citext, itemname citext, amount double precision)
LANGUAGE sql STABLE AS $$
    SELECT g.feesitemid, g.itemname, g.amount FROM velveria.getfund(termfunditems.schoolid, termfunditems.termid) g
$$;

-- The fund set for a term, as one total.
CREATE FUNCTION velveria.gettermfund(schoolid text DEFAULT NULL, term text DEFAULT NULL)
RETURNS TABLE (termid citext, termname citext, academicyear citext, totalbill double precision)
LANGUAGE sql STABLE AS $$
    SELECT f.termid, t.termname, y.academicyear, sum(f.amount)
    FROM velveria.fundsetup f
    LEFT JOIN velveria.term t ON t.schoolid = f.schoolid AND t.termid = f.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    WHERE f.schoolid = gettermfund.schoolid::citext AND f.termid = gettermfund.term::citext
    GROUP BY f.termid, t.termname, y.academicyear
$$;

-- The student's additional fees for the term.
CREATE FUNCTION velveria.getaddfees(schoolid text DEFAULT NULL, termid text DEFAULT NULL,
                                    studentid text DEFAULT NULL)
RETURNS TABLE (itemname citext, amount double precision, addfeesid citext)
LANGUAGE sql STABLE AS $$
    SELECT a.itemname, a.amount, a.addfeesid
    FROM myfinance.additionalstudentfees a
    WHERE a.schoolid = getaddfees.schoolid::citext AND a.termid = getaddfees.termid::citext
      AND a.studentid = getaddfees.studentid::citext
$$;

-- What the student's scholarship waives on each fee item of the class for the term.
CREATE FUNCTION velveria.getstudentscholarship(schoolid text DEFAULT NULL, termid text DEFAULT NULL,
                                               studentid text DEFAULT NULL, boarding text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, scholarshipname citext, sponsor citext,
               percentage numeric, amount double precision, itemname citext, schwaive double precision)
LANGUAGE sql STABLE AS $$
    SELECT sc.studentid, velveria.fullname(s.surname, s.firstname, s.othername), sh.name, sh.sponsor,
           w.percentage, f.amount, i.itemname, (f.amount * w.percentage / 100)::double precision
    FROM velveria.studentclasses sc
    JOIN pupil.students s ON s.schoolid = sc.schoolid AND s.studentid = sc.studentid
    JOIN velveria.scholarships sh ON sh.schoolid = sc.schoolid AND sh.scholarshipid = sc.scholarshipid
    JOIN velveria.feessetup f ON f.schoolid = sc.schoolid AND f.termid = sc.termid AND f.classid = sc.classid
         AND f.boarding = coalesce(velveria.boardingflag(getstudentscholarship.boarding),
                                   velveria.dayboarding(sc.dormid) = 'Boarding')
    JOIN velveria.scholarshipwaivinglist w ON w.schoolid = sc.schoolid
         AND w.scholarshipid = sc.scholarshipid AND w.feesitemid = f.feesitemid
    LEFT JOIN velveria.feesitems i ON i.schoolid = f.schoolid AND i.feesitemid = f.feesitemid
    WHERE sc.schoolid = getstudentscholarship.schoolid::citext
      AND sc.termid = getstudentscholarship.termid::citext
      AND sc.studentid = getstudentscholarship.studentid::citext
$$;

-- The student's additional fees and scholarship waiver for the term, for the bill.
CREATE FUNCTION myfinance.studentbillpart(schoolid text DEFAULT NULL, studentid text DEFAULT NULL,
                                          termid text DEFAULT NULL, classid text DEFAULT NULL)
RETURNS TABLE (studentid text, termid text, classid text, addfees double precision,
               scholarshipamount double precision)
LANGUAGE sql STABLE AS $$
    SELECT studentbillpart.studentid, studentbillpart.termid, studentbillpart.classid,
           (SELECT coalesce(sum(a.amount), 0) FROM velveria.getaddfees(studentbillpart.schoolid,
                studentbillpart.termid, studentbillpart.studentid) a),
           (SELECT coalesce(sum(w.schwaive), 0) FROM velveria.getstudentscholarship(studentbillpart.schoolid,
                studentbillpart.termid, studentbillpart.studentid) w)
$$;

-- The current students of a class (and student) whose payments reach the share of the term's
-- fees that the permit setup asks for, with what a permit shows.
CREATE FUNCTION velveria.permitdata(schoolid text DEFAULT NULL, studentid text DEFAULT NULL,
                                    classid text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname citext, classname citext, termname citext, academicyear citext,
               totaltermfees double precision, totalpmmts double precision, expiry timestamp,
               endingdate timestamp, dayboarding text, image bytea, termid citext)
LANGUAGE sql STABLE AS $$
    SELECT b.studentid, b.studentname::citext, b.classname, b.termname, b.academicyear, b.totaltermfees,
           b.totalpmmts, p.expiry, t.endingdate, b.dayboarding, s.image, b.termid
    FROM myfinance.currentbalance b
    JOIN velveria.permitsetup p ON p.schoolid = b.schoolid
    JOIN velveria.term t ON t.schoolid = b.schoolid AND t.termid = b.termid
    JOIN pupil.students s ON s.schoolid = b.schoolid AND s.studentid = b.studentid
    WHERE b.schoolid = permitdata.schoolid::citext
      AND (permitdata.classid IS NULL OR permitdata.classid = '' OR b.classid = permitdata.classid::citext)
      AND (permitdata.studentid IS NULL OR permitdata.studentid = '' OR b.studentid = permitdata.studentid::citext)
      AND b.totalpmmts >= b.totaltermfees * p.percentage / 100
    ORDER BY b.studentname
$$;

-- ---------------------------------------------------------------- photos

CREATE FUNCTION velveria.addstudentphoto(studentid text DEFAULT NULL, schoolid text DEFAULT NULL,
                                         image bytea DEFAULT NULL, contenttype text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (
        UPDATE pupil.students s SET image = addstudentphoto.image, contenttype = addstudentphoto.contenttype
        WHERE s.studentid = addstudentphoto.studentid::citext AND s.schoolid = addstudentphoto.schoolid::citext
        RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.addteacherphoto(teacherid text DEFAULT NULL, schoolid text DEFAULT NULL,
                                         image bytea DEFAULT NULL, contenttype text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (
        UPDATE velveria.staff s SET image = addteacherphoto.image, contenttype = addteacherphoto.contenttype
        WHERE s.teacherid = addteacherphoto.teacherid::citext AND s.schoolid = addteacherphoto.schoolid::citext
        RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.getstudentphoto(studentid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (image bytea) LANGUAGE sql STABLE AS $$
    SELECT s.image FROM pupil.students s
    WHERE s.studentid = getstudentphoto.studentid::citext AND s.schoolid = getstudentphoto.schoolid::citext
$$;

CREATE FUNCTION velveria.getteacherphoto(teacherid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (image bytea) LANGUAGE sql STABLE AS $$
    SELECT s.image FROM velveria.staff s
    WHERE s.teacherid = getteacherphoto.teacherid::citext AND s.schoolid = getteacherphoto.schoolid::citext
$$;

-- ---------------------------------------------------------------- terminal report signatures

-- The signatures that go on terminal reports.
CREATE FUNCTION velveria.terminalrptsign(schoolid text DEFAULT NULL)
RETURNS TABLE (title citext, signature bytea, descr citext)
LANGUAGE sql STABLE AS $$
    SELECT g.title, g.signature, g.descr FROM velveria.signatures g
    WHERE g.schoolid = terminalrptsign.schoolid::citext AND coalesce(g.terminalreport, false)
    ORDER BY g.signid
$$;

-- ---------------------------------------------------------------- library

-- Copies whose status is the one given, with the date they took it.
CREATE FUNCTION ilibrary.uibibsbystatus(status text DEFAULT NULL)
RETURNS TABLE (bibid citext, copyid integer, barcodenm citext, title citext, author citext,
               statusdate timestamp, statuscode citext)
LANGUAGE sql STABLE AS $$
    SELECT c.bibid, c.copyid, c.barcodenm, b.title, b.author, c.statusbegindate, c.statuscode
    FROM ilibrary.bibliocopy c
    JOIN ilibrary.biblio b ON b.bibid = c.bibid
    WHERE c.statuscode = uibibsbystatus.status::citext
    ORDER BY c.statusbegindate
$$;

-- Copies a member has checked out, with the days they are late.
CREATE FUNCTION ilibrary.uicheckedoutbibs(memberid text DEFAULT NULL)
RETURNS TABLE (bibid citext, copyid integer, barcodenm citext, title citext, author citext, material citext,
               checkout timestamp, duedate timestamp, dayslate integer, status citext)
LANGUAGE sql STABLE AS $$
    SELECT c.bibid, c.copyid, c.barcodenm, b.title, b.author, m.description, c.statusbegindate,
           c.duebackdate, greatest(0, current_date - c.duebackdate::date), s.description
    FROM ilibrary.bibliocopy c
    JOIN ilibrary.biblio b ON b.bibid = c.bibid
    LEFT JOIN ilibrary.mediatypes m ON m.mediaid = b.mediaid
    LEFT JOIN ilibrary.bibliostatus s ON s.code = c.statuscode
    WHERE c.memberid = uicheckedoutbibs.memberid::citext AND c.statuscode = 'out'
    ORDER BY c.duebackdate
$$;

-- Holds a member has placed, with the held copy's due-back date.
CREATE FUNCTION ilibrary.uiheldbibs(memberid text DEFAULT NULL)
RETURNS TABLE (bibid citext, copyid integer, holdid integer, barcodenm citext, title citext, author citext,
               material citext, placedhold timestamp, status citext, duedate timestamp)
LANGUAGE sql STABLE AS $$
    SELECT h.bibid, h.copyid, h.holdid, c.barcodenm, b.title, b.author, m.description, h.holdbegindate,
           s.description, c.duebackdate
    FROM ilibrary.bibliohold h
    JOIN ilibrary.biblio b ON b.bibid = h.bibid
    LEFT JOIN ilibrary.bibliocopy c ON c.bibid = h.bibid AND c.copyid = h.copyid
    LEFT JOIN ilibrary.mediatypes m ON m.mediaid = b.mediaid
    LEFT JOIN ilibrary.bibliostatus s ON s.code = c.statuscode
    WHERE h.memberid = uiheldbibs.memberid::citext
    ORDER BY h.holdbegindate
$$;

-- ---------------------------------------------------------------- profiles

-- ASP.NET's profile store, which SqlProfileProvider (web.config, profile) reads for the finance home page:
-- the schema check it makes first, and each user's property names and values.
CREATE FUNCTION public.aspnet_checkschemaversion(feature text DEFAULT NULL, compatibleschemaversion text DEFAULT NULL)
RETURNS void LANGUAGE sql AS 'SELECT NULL';

CREATE TABLE public.aspnet_profile (
    applicationname citext NOT NULL,
    username citext NOT NULL,
    propertynames text NOT NULL,
    propertyvaluesstring text NOT NULL,
    propertyvaluesbinary bytea NOT NULL,
    PRIMARY KEY (applicationname, username)
);

CREATE FUNCTION public.aspnet_profile_getproperties(applicationname text DEFAULT NULL, username text DEFAULT NULL,
                                                    currenttimeutc timestamp DEFAULT NULL)
RETURNS TABLE (propertynames text, propertyvaluesstring text, propertyvaluesbinary bytea) LANGUAGE sql STABLE AS $$
    SELECT p.propertynames, p.propertyvaluesstring, p.propertyvaluesbinary FROM public.aspnet_profile p
     WHERE p.applicationname = aspnet_profile_getproperties.applicationname::citext
       AND p.username = aspnet_profile_getproperties.username::citext
$$;
