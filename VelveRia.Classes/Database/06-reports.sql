-- Report procedures (rpt*): each returns the columns of the typed DataSet table of the same name in
-- ASP (Reports*.Designer.vb). Filters the pages leave out arrive as NULL or '' and are ignored;
-- a student list with neither term nor year is for the current term.

-- ---------------------------------------------------------------- students by term

-- Every student placed in a class for a term, with what the lists show of them.
CREATE VIEW velveria.studentterms AS
SELECT s.schoolid, s.studentid, velveria.fullname(s.surname, s.firstname, s.othername) AS studentname,
       s.gender, sc.termid, t.termname, t.yearid, y.academicyear, t.iscurrent, sc.classid, c.classname,
       c.categoryid, cat.description AS categorydescription, cat.groupid, c.teacherid,
       velveria.fullname(tc.surname, tc.firstname, tc.othernames) AS teachername, sc.dateassigned,
       sc.dormid, dm.dormitory, velveria.dayboarding(sc.dormid) AS dayboarding, s.houseid,
       hs.dormitory AS house, sc.scholarshipid, sh.name, s.programid, s.denomination, s.religion,
       s.countryid, co.country AS nationality, s.cityid, ci.city, s.disabilities, s.doa, s.graduated,
       s.firstclassid, s.image
FROM velveria.studentclasses sc
JOIN pupil.students s ON s.schoolid = sc.schoolid AND s.studentid = sc.studentid
JOIN velveria.term t ON t.schoolid = sc.schoolid AND t.termid = sc.termid
LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
LEFT JOIN velveria.classes c ON c.schoolid = sc.schoolid AND c.classid = sc.classid
LEFT JOIN velveria.classcategory cat ON cat.schoolid = c.schoolid AND cat.categoryid = c.categoryid
LEFT JOIN velveria.staff tc ON tc.schoolid = c.schoolid AND tc.teacherid = c.teacherid
LEFT JOIN velveria.dormitory dm ON dm.schoolid = sc.schoolid AND dm.dormid = sc.dormid
LEFT JOIN velveria.dormitory hs ON hs.schoolid = s.schoolid AND hs.dormid = s.houseid
LEFT JOIN velveria.scholarships sh ON sh.schoolid = sc.schoolid AND sh.scholarshipid = sc.scholarshipid
LEFT JOIN velveria.country co ON co.countryid = s.countryid
LEFT JOIN velveria.city ci ON ci.cityid = s.cityid;

-- The students of the report pages' filters: year, term, class, student, day/boarding, gender.
CREATE FUNCTION velveria.studentlist(schoolid text, yearid text, termid text, classid text,
                                     studentid text, boarding text, gender text)
RETURNS SETOF velveria.studentterms LANGUAGE sql STABLE AS $$
    SELECT st.* FROM velveria.studentterms st
    WHERE st.schoolid = studentlist.schoolid::citext
      AND CASE WHEN nullif(studentlist.termid, '') IS NOT NULL THEN st.termid = studentlist.termid::citext
               WHEN nullif(studentlist.yearid, '') IS NOT NULL THEN st.yearid = studentlist.yearid::citext
               ELSE st.iscurrent END
      AND (nullif(studentlist.classid, '') IS NULL OR st.classid = studentlist.classid::citext)
      AND (nullif(studentlist.studentid, '') IS NULL OR st.studentid = studentlist.studentid::citext)
      AND (nullif(studentlist.boarding, '') IS NULL
           OR (st.dayboarding = 'Boarding') = velveria.boardingflag(studentlist.boarding))
      AND (nullif(studentlist.gender, '') IS NULL OR st.gender = studentlist.gender::citext)
    ORDER BY st.classname, st.studentname
$$;

CREATE FUNCTION velveria.rptschoolinfo(schoolid text DEFAULT NULL)
RETURNS TABLE (name citext, headteacher citext, address citext, email citext, phoneno citext, place citext,
               initials citext, logo bytea, country citext)
LANGUAGE sql STABLE AS $$
    SELECT s.name, s.head, s.address, s.email, s.phoneno, s.place, s.initials, s.logo, c.country
    FROM velveria.school s LEFT JOIN velveria.country c ON c.countryid = s.countryid
    WHERE s.schoolid = rptschoolinfo.schoolid::citext
$$;

CREATE FUNCTION velveria.rptadmissionlist(schoolid text DEFAULT NULL, yearid text DEFAULT NULL,
    termid text DEFAULT NULL, classid text DEFAULT NULL, studentid text DEFAULT NULL,
    boarding text DEFAULT NULL, gender text DEFAULT NULL)
RETURNS TABLE (studentid citext, schoolid citext, studentname text, gender citext, admissiondate timestamp,
               nationality citext, city citext, admittedto citext, scholarship citext, house citext,
               dayboarding text, graduated boolean, termid citext, termname citext, academicyear citext,
               classid citext, yearid citext)
LANGUAGE sql STABLE AS $$
    SELECT l.studentid, l.schoolid, l.studentname, l.gender, l.doa, l.nationality, l.city, fc.classname,
           l.name, l.house, l.dayboarding, l.graduated, l.termid, l.termname, l.academicyear, l.classid, l.yearid
    FROM velveria.studentlist(rptadmissionlist.schoolid, rptadmissionlist.yearid, rptadmissionlist.termid,
             rptadmissionlist.classid, rptadmissionlist.studentid, rptadmissionlist.boarding,
             rptadmissionlist.gender) l
    LEFT JOIN velveria.classes fc ON fc.schoolid = l.schoolid AND fc.classid = l.firstclassid
$$;

CREATE FUNCTION velveria.rptclasslist(schoolid text DEFAULT NULL, yearid text DEFAULT NULL,
    termid text DEFAULT NULL, classid text DEFAULT NULL, studentid text DEFAULT NULL,
    boarding text DEFAULT NULL, gender text DEFAULT NULL, teacherid text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, gender citext, dateassigned timestamp, classname citext,
               termname citext, academicyear citext, dayboarding text, house citext, name citext,
               teacherid citext, teachername text, termid citext, classid citext, yearid citext, schoolid citext)
LANGUAGE sql STABLE AS $$
    SELECT l.studentid, l.studentname, l.gender, l.dateassigned, l.classname, l.termname, l.academicyear,
           l.dayboarding, l.house, l.name, l.teacherid, l.teachername, l.termid, l.classid, l.yearid, l.schoolid
    FROM velveria.studentlist(rptclasslist.schoolid, rptclasslist.yearid, rptclasslist.termid,
             rptclasslist.classid, rptclasslist.studentid, rptclasslist.boarding, rptclasslist.gender) l
    WHERE nullif(rptclasslist.teacherid, '') IS NULL OR l.teacherid = rptclasslist.teacherid::citext
$$;

CREATE FUNCTION velveria.rptstdstatus(schoolid text DEFAULT NULL, yearid text DEFAULT NULL,
    termid text DEFAULT NULL, classid text DEFAULT NULL, studentid text DEFAULT NULL,
    boarding text DEFAULT NULL, gender text DEFAULT NULL, statusid text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, gender citext, classname citext, termname citext,
               academicyear citext, dayboarding text, house citext, name citext, termid citext, classid citext,
               yearid citext, schoolid citext, effectivefrom timestamp, expiry timestamp, notes citext,
               statusname citext, statusid citext)
LANGUAGE sql STABLE AS $$
    SELECT l.studentid, l.studentname, l.gender, l.classname, l.termname, l.academicyear, l.dayboarding,
           l.house, l.name, l.termid, l.classid, l.yearid, l.schoolid, ss.effectivefrom, ss.expiry, ss.notes,
           st.statusname, ss.statusid
    FROM velveria.studentlist(rptstdstatus.schoolid, rptstdstatus.yearid, rptstdstatus.termid,
             rptstdstatus.classid, rptstdstatus.studentid, rptstdstatus.boarding, rptstdstatus.gender) l
    JOIN velveria.studentstatuses ss ON ss.studentid = l.studentid
    LEFT JOIN velveria.studentstatussetup st ON st.schoolid = l.schoolid AND st.statusid = ss.statusid
    WHERE nullif(rptstdstatus.statusid, '') IS NULL OR ss.statusid = rptstdstatus.statusid::citext
$$;

CREATE FUNCTION velveria.rptstdscholarship(schoolid text DEFAULT NULL, yearid text DEFAULT NULL,
    termid text DEFAULT NULL, classid text DEFAULT NULL, studentid text DEFAULT NULL,
    boarding text DEFAULT NULL, gender text DEFAULT NULL, scholarshipid text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, gender citext, classname citext, termname citext,
               academicyear citext, dayboarding text, house citext, name citext, termid citext, classid citext,
               yearid citext, schoolid citext, scholarshipid citext, sponsor citext, sponsoraddress citext,
               descr citext)
LANGUAGE sql STABLE AS $$
    SELECT l.studentid, l.studentname, l.gender, l.classname, l.termname, l.academicyear, l.dayboarding,
           l.house, l.name, l.termid, l.classid, l.yearid, l.schoolid, l.scholarshipid, sh.sponsor,
           sh.sponsoraddress, sh.descr
    FROM velveria.studentlist(rptstdscholarship.schoolid, rptstdscholarship.yearid, rptstdscholarship.termid,
             rptstdscholarship.classid, rptstdscholarship.studentid, rptstdscholarship.boarding,
             rptstdscholarship.gender) l
    JOIN velveria.scholarships sh ON sh.schoolid = l.schoolid AND sh.scholarshipid = l.scholarshipid
    WHERE nullif(rptstdscholarship.scholarshipid, '') IS NULL
       OR l.scholarshipid = rptstdscholarship.scholarshipid::citext
$$;

CREATE FUNCTION velveria.rptstddenomination(schoolid text DEFAULT NULL, yearid text DEFAULT NULL,
    termid text DEFAULT NULL, classid text DEFAULT NULL, studentid text DEFAULT NULL,
    boarding text DEFAULT NULL, gender text DEFAULT NULL, denomination text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, gender citext, classname citext, termname citext,
               academicyear citext, dayboarding text, house citext, name citext, termid citext, classid citext,
               yearid citext, schoolid citext, denomination citext)
LANGUAGE sql STABLE AS $$
    SELECT l.studentid, l.studentname, l.gender, l.classname, l.termname, l.academicyear, l.dayboarding,
           l.house, l.name, l.termid, l.classid, l.yearid, l.schoolid, l.denomination
    FROM velveria.studentlist(rptstddenomination.schoolid, rptstddenomination.yearid, rptstddenomination.termid,
             rptstddenomination.classid, rptstddenomination.studentid, rptstddenomination.boarding,
             rptstddenomination.gender) l
    WHERE nullif(rptstddenomination.denomination, '') IS NULL
       OR l.denomination = rptstddenomination.denomination::citext
$$;

CREATE FUNCTION velveria.rptstdprograms(schoolid text DEFAULT NULL, yearid text DEFAULT NULL,
    termid text DEFAULT NULL, classid text DEFAULT NULL, studentid text DEFAULT NULL,
    boarding text DEFAULT NULL, gender text DEFAULT NULL, programid text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, gender citext, classname citext, termname citext,
               academicyear citext, dayboarding text, house citext, name citext, termid citext, classid citext,
               yearid citext, schoolid citext, programid citext, programname citext, programcode citext)
LANGUAGE sql STABLE AS $$
    SELECT l.studentid, l.studentname, l.gender, l.classname, l.termname, l.academicyear, l.dayboarding,
           l.house, l.name, l.termid, l.classid, l.yearid, l.schoolid, l.programid, p.programname, p.programcode
    FROM velveria.studentlist(rptstdprograms.schoolid, rptstdprograms.yearid, rptstdprograms.termid,
             rptstdprograms.classid, rptstdprograms.studentid, rptstdprograms.boarding, rptstdprograms.gender) l
    LEFT JOIN velveria.eduprograms p ON p.schoolid = l.schoolid AND p.programid = l.programid
    WHERE nullif(rptstdprograms.programid, '') IS NULL OR l.programid = rptstdprograms.programid::citext
$$;

-- Levels are the class categories.
CREATE FUNCTION velveria.rptstdlevel(schoolid text DEFAULT NULL, yearid text DEFAULT NULL,
    termid text DEFAULT NULL, classid text DEFAULT NULL, studentid text DEFAULT NULL,
    boarding text DEFAULT NULL, gender text DEFAULT NULL, levelid text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, gender citext, classname citext, termname citext,
               academicyear citext, dayboarding text, house citext, name citext, termid citext, classid citext,
               yearid citext, schoolid citext, levelid citext, description citext)
LANGUAGE sql STABLE AS $$
    SELECT l.studentid, l.studentname, l.gender, l.classname, l.termname, l.academicyear, l.dayboarding,
           l.house, l.name, l.termid, l.classid, l.yearid, l.schoolid, l.categoryid, l.categorydescription
    FROM velveria.studentlist(rptstdlevel.schoolid, rptstdlevel.yearid, rptstdlevel.termid,
             rptstdlevel.classid, rptstdlevel.studentid, rptstdlevel.boarding, rptstdlevel.gender) l
    WHERE nullif(rptstdlevel.levelid, '') IS NULL OR l.categoryid = rptstdlevel.levelid::citext
$$;

-- Houses are dormitories: the student's house is kept on the student, the dormitory per term.
CREATE FUNCTION velveria.rptstdhouse(schoolid text DEFAULT NULL, yearid text DEFAULT NULL,
    termid text DEFAULT NULL, classid text DEFAULT NULL, studentid text DEFAULT NULL,
    boarding text DEFAULT NULL, gender text DEFAULT NULL, houseid text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, gender citext, classname citext, termname citext,
               academicyear citext, dayboarding text, house citext, name citext, termid citext, classid citext,
               yearid citext, schoolid citext, houseid citext)
LANGUAGE sql STABLE AS $$
    SELECT l.studentid, l.studentname, l.gender, l.classname, l.termname, l.academicyear, l.dayboarding,
           l.house, l.name, l.termid, l.classid, l.yearid, l.schoolid, l.houseid
    FROM velveria.studentlist(rptstdhouse.schoolid, rptstdhouse.yearid, rptstdhouse.termid,
             rptstdhouse.classid, rptstdhouse.studentid, rptstdhouse.boarding, rptstdhouse.gender) l
    WHERE nullif(rptstdhouse.houseid, '') IS NULL OR l.houseid = rptstdhouse.houseid::citext
$$;

CREATE FUNCTION velveria.rptstddorm(schoolid text DEFAULT NULL, yearid text DEFAULT NULL,
    termid text DEFAULT NULL, classid text DEFAULT NULL, studentid text DEFAULT NULL,
    boarding text DEFAULT NULL, gender text DEFAULT NULL, houseid text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, gender citext, classname citext, termname citext,
               academicyear citext, dayboarding text, dormitory citext, name citext, termid citext,
               classid citext, yearid citext, schoolid citext, houseid citext)
LANGUAGE sql STABLE AS $$
    SELECT l.studentid, l.studentname, l.gender, l.classname, l.termname, l.academicyear, l.dayboarding,
           l.dormitory, l.name, l.termid, l.classid, l.yearid, l.schoolid, l.dormid
    FROM velveria.studentlist(rptstddorm.schoolid, rptstddorm.yearid, rptstddorm.termid,
             rptstddorm.classid, rptstddorm.studentid, rptstddorm.boarding, rptstddorm.gender) l
    WHERE l.dormid IS NOT NULL
      AND (nullif(rptstddorm.houseid, '') IS NULL OR l.dormid = rptstddorm.houseid::citext)
$$;

-- The students' marks, one row per assessment, with the subject's teacher.
CREATE FUNCTION velveria.rptstdassessment(schoolid text DEFAULT NULL, yearid text DEFAULT NULL,
    termid text DEFAULT NULL, classid text DEFAULT NULL, studentid text DEFAULT NULL,
    boarding text DEFAULT NULL, gender text DEFAULT NULL, teacherid text DEFAULT NULL,
    subjectid text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, gender citext, classname citext, termname citext,
               academicyear citext, dayboarding text, house citext, name citext, termid citext, classid citext,
               yearid citext, schoolid citext, mark double precision, examtype citext, subjectname citext,
               assessmentdate timestamp, teacherid citext, teachername text, scoretypeid citext,
               subjectid citext)
LANGUAGE sql STABLE AS $$
    SELECT l.studentid, l.studentname, l.gender, l.classname, l.termname, l.academicyear, l.dayboarding,
           l.house, l.name, l.termid, l.classid, l.yearid, l.schoolid, a.mark, e.examtype, sub.subjectname,
           a.assessmentdate, ct.teacher_id, velveria.fullname(tc.surname, tc.firstname, tc.othernames),
           e.scoretypeid, a.subjectid
    FROM velveria.studentlist(rptstdassessment.schoolid, rptstdassessment.yearid, rptstdassessment.termid,
             rptstdassessment.classid, rptstdassessment.studentid, rptstdassessment.boarding,
             rptstdassessment.gender) l
    JOIN velveria.classassessments a ON a.schoolid = l.schoolid AND a.studentid = l.studentid
         AND a.termid = l.termid AND a.classid = l.classid
    LEFT JOIN velveria.examtypes e ON e.schoolid = a.schoolid AND e.examtypeid = a.examtypeid
    LEFT JOIN velveria.subjects sub ON sub.schoolid = a.schoolid AND sub.subjectid = a.subjectid
    LEFT JOIN velveria.coursesteachers ct ON ct.school_id = a.schoolid AND ct.class_id = a.classid
         AND ct.course_id = a.subjectid AND ct.year_id = l.yearid
    LEFT JOIN velveria.staff tc ON tc.schoolid = ct.school_id AND tc.teacherid = ct.teacher_id
    WHERE (nullif(rptstdassessment.subjectid, '') IS NULL OR a.subjectid = rptstdassessment.subjectid::citext)
      AND (nullif(rptstdassessment.teacherid, '') IS NULL OR ct.teacher_id = rptstdassessment.teacherid::citext)
    ORDER BY l.studentname, sub.subjectname, e.sortindex
$$;

CREATE FUNCTION velveria.rptcurrentstudents(schoolid text DEFAULT NULL, levelid text DEFAULT NULL,
                                            termid text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, gender citext, houseid citext, schoolid citext,
               classid citext, dormid citext, scholarshipid citext, programid citext, categoryid citext,
               teacherid citext, classname citext, termname citext, academicyear citext, levelid citext,
               description citext)
LANGUAGE sql STABLE AS $$
    SELECT l.studentid, l.studentname, l.gender, l.houseid, l.schoolid, l.classid, l.dormid, l.scholarshipid,
           l.programid, l.categoryid, l.teacherid, l.classname, l.termname, l.academicyear, l.categoryid,
           l.categorydescription
    FROM velveria.studentlist(rptcurrentstudents.schoolid, NULL, rptcurrentstudents.termid, NULL, NULL,
                              NULL, NULL) l
    WHERE nullif(rptcurrentstudents.levelid, '') IS NULL OR l.categoryid = rptcurrentstudents.levelid::citext
$$;

CREATE FUNCTION velveria.rptguardaddress(schoolid text DEFAULT NULL, studentid text DEFAULT NULL,
                                         termid text DEFAULT NULL)
RETURNS TABLE (studentid citext, schoolid citext, studentname text, guardian citext, address citext,
               homephone citext, classname citext)
LANGUAGE sql STABLE AS $$
    SELECT l.studentid, l.schoolid, l.studentname, g.guardname, g.address, g.homephone, l.classname
    FROM velveria.studentlist(rptguardaddress.schoolid, NULL, rptguardaddress.termid, NULL,
                              rptguardaddress.studentid, NULL, NULL) l
    LEFT JOIN pupil.guardian g ON g.schoolid = l.schoolid AND g.studentid = l.studentid
$$;

-- ---------------------------------------------------------------- one student

CREATE FUNCTION velveria.rptstudentdemo(studentid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, gender citext, birthdate timestamp, pob citext,
               postaddress citext, admissiondate timestamp, nationality citext, city citext, guardian citext,
               guardtype citext, occupation citext, workphone citext, homephone citext, guardemail citext,
               guaddress citext, admittedto citext, scholarship citext, photo bytea, healthstatus citext,
               notes citext, dormitory citext, graduated boolean)
LANGUAGE sql STABLE AS $$
    SELECT s.studentid, velveria.fullname(s.surname, s.firstname, s.othername), s.gender, s.dob, s.pob,
           s.postaddress, s.doa, co.country, ci.city, g.guardname, g.guardtype, g.occupation, g.workphone,
           g.homephone, g.email, g.address, fc.classname, sh.name, s.image, s.healthstatus, s.notes,
           d.dormitory, s.graduated
    FROM pupil.students s
    LEFT JOIN pupil.guardian g ON g.schoolid = s.schoolid AND g.studentid = s.studentid
    LEFT JOIN velveria.country co ON co.countryid = s.countryid
    LEFT JOIN velveria.city ci ON ci.cityid = s.cityid
    LEFT JOIN velveria.classes fc ON fc.schoolid = s.schoolid AND fc.classid = s.firstclassid
    LEFT JOIN velveria.scholarships sh ON sh.schoolid = s.schoolid AND sh.scholarshipid = s.scholarshipid
    LEFT JOIN velveria.dormitory d ON d.schoolid = s.schoolid AND d.dormid = s.dormid
    WHERE s.schoolid = rptstudentdemo.schoolid::citext AND s.studentid = rptstudentdemo.studentid::citext
$$;

CREATE FUNCTION velveria.rptstudentinfo(schoolid text DEFAULT NULL, studentid text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, gender citext, birthdate timestamp, admitedon timestamp,
               pob citext, nationality citext, schoolid citext, passport bytea)
LANGUAGE sql STABLE AS $$
    SELECT s.studentid, velveria.fullname(s.surname, s.firstname, s.othername), s.gender, s.dob, s.doa, s.pob,
           co.country, s.schoolid, s.image
    FROM pupil.students s LEFT JOIN velveria.country co ON co.countryid = s.countryid
    WHERE s.schoolid = rptstudentinfo.schoolid::citext AND s.studentid = rptstudentinfo.studentid::citext
$$;

-- Every confirmed subject result of the student, term by term.
CREATE FUNCTION velveria.rptstdtranscript(schoolid text DEFAULT NULL, studentid text DEFAULT NULL)
RETURNS TABLE (studentid citext, subjectname citext, totalmarks double precision, grade citext,
               remarks citext, termname citext, academicyear citext, form citext)
LANGUAGE sql STABLE AS $$
    SELECT a.studentid, sub.subjectname, a.totalmarks, a.grade, a.remarks, t.termname, y.academicyear,
           c.classname
    FROM velveria.classassessmentsummary a
    JOIN velveria.term t ON t.schoolid = a.schoolid AND t.termid = a.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    LEFT JOIN velveria.subjects sub ON sub.schoolid = a.schoolid AND sub.subjectid = a.subjectid
    LEFT JOIN velveria.classes c ON c.schoolid = a.schoolid AND c.classid = a.classid
    WHERE a.schoolid = rptstdtranscript.schoolid::citext AND a.studentid = rptstdtranscript.studentid::citext
    ORDER BY y.academicyear, t.sortindex, t.termname, sub.sindex, sub.subjectname
$$;

-- The student's total marks term by term.
CREATE FUNCTION velveria.rptstudentprogress(schoolid text DEFAULT NULL, studentid text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, termname citext, academicyear citext,
               marks double precision, classname citext)
LANGUAGE sql STABLE AS $$
    SELECT o.studentid, velveria.fullname(s.surname, s.firstname, s.othername), t.termname, y.academicyear,
           o.totalmarks, c.classname
    FROM velveria.overalllevelsummary o
    JOIN pupil.students s ON s.schoolid = o.schoolid AND s.studentid = o.studentid
    JOIN velveria.term t ON t.schoolid = o.schoolid AND t.termid = o.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    LEFT JOIN velveria.classes c ON c.schoolid = o.schoolid AND c.classid = o.classid
    WHERE o.schoolid = rptstudentprogress.schoolid::citext AND o.studentid = rptstudentprogress.studentid::citext
    ORDER BY y.academicyear, t.sortindex, t.termname
$$;

-- ---------------------------------------------------------------- staff

CREATE FUNCTION velveria.rptteacherdemo(schoolid text DEFAULT NULL, teacherid text DEFAULT NULL)
RETURNS TABLE (teacherid citext, teachername text, gender citext, personalid citext, jobtitle citext,
               hiredate timestamp, maritalstatus citext, residence citext, postaddress citext, email citext,
               healthstatus citext, nationality citext, photo bytea, status citext, religion citext,
               phone citext)
LANGUAGE sql STABLE AS $$
    SELECT s.teacherid, velveria.fullname(s.surname, s.firstname, s.othernames), s.gender, s.personalid,
           s.jobtitle, s.hiredate, s.maritalstatus, s.residence, s.postaddress, s.email, s.healthstatus,
           co.country, s.image, s.status, s.religion, s.phone
    FROM velveria.staff s LEFT JOIN velveria.country co ON co.countryid = s.countryid
    WHERE s.schoolid = rptteacherdemo.schoolid::citext AND s.teacherid = rptteacherdemo.teacherid::citext
$$;

CREATE FUNCTION velveria.rptteachersubjects(schoolid text DEFAULT NULL, teacherid text DEFAULT NULL,
                                            yearid text DEFAULT NULL, gender text DEFAULT NULL)
RETURNS TABLE (teacherid citext, subjectid citext, subjectname citext, classid citext, classname citext,
               teachername text, yearid citext, academicyear citext, schoolid citext, gender citext)
LANGUAGE sql STABLE AS $$
    SELECT t.teacherid, t.subjectid, t.subjectname, t.classid, t.classname, t.teachername, t.yearid,
           y.academicyear, t.schoolid, s.gender
    FROM velveria.teachersubjects t
    LEFT JOIN velveria.staff s ON s.schoolid = t.schoolid AND s.teacherid = t.teacherid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    WHERE t.schoolid = rptteachersubjects.schoolid::citext
      AND (nullif(rptteachersubjects.teacherid, '') IS NULL OR t.teacherid = rptteachersubjects.teacherid::citext)
      AND (nullif(rptteachersubjects.yearid, '') IS NULL OR t.yearid = rptteachersubjects.yearid::citext)
      AND (nullif(rptteachersubjects.gender, '') IS NULL OR s.gender = rptteachersubjects.gender::citext)
    ORDER BY t.teachername, t.classname, t.subjectname
$$;

-- The classes a teacher had charge of, term by term.
CREATE FUNCTION velveria.rptclassteacher(schoolid text DEFAULT NULL, teacherid text DEFAULT NULL,
                                         yearid text DEFAULT NULL)
RETURNS TABLE (classname citext, termname citext, academicyear citext, termid citext, classid citext,
               yearid citext, schoolid citext, teacherid citext, teachername text)
LANGUAGE sql STABLE AS $$
    SELECT c.classname, t.termname, y.academicyear, h.termid, h.classid, t.yearid, h.schoolid, h.teacherid,
           velveria.fullname(s.surname, s.firstname, s.othernames)
    FROM velveria.classesteacherhistory h
    JOIN velveria.term t ON t.schoolid = h.schoolid AND t.termid = h.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    LEFT JOIN velveria.classes c ON c.schoolid = h.schoolid AND c.classid = h.classid
    LEFT JOIN velveria.staff s ON s.schoolid = h.schoolid AND s.teacherid = h.teacherid
    WHERE h.schoolid = rptclassteacher.schoolid::citext
      AND (nullif(rptclassteacher.teacherid, '') IS NULL OR h.teacherid = rptclassteacher.teacherid::citext)
      AND (nullif(rptclassteacher.yearid, '') IS NULL OR t.yearid = rptclassteacher.yearid::citext)
    ORDER BY y.academicyear, t.sortindex, c.classname
$$;

-- All staff, and the staff whose position does not teach.
CREATE FUNCTION velveria.rptstafflist(schoolid text DEFAULT NULL)
RETURNS TABLE (schoolid citext, teacherid citext, teachername text, gender citext, hiredate timestamp,
               phone citext, email citext, status citext, "position" citext, residence citext,
               religion citext, maritalstatus citext, teach boolean)
LANGUAGE sql STABLE AS $$
    SELECT s.schoolid, s.teacherid, velveria.fullname(s.surname, s.firstname, s.othernames), s.gender,
           s.hiredate, s.phone, s.email, s.status, p."position", s.residence, s.religion, s.maritalstatus,
           coalesce(p.teach, false)
    FROM velveria.staff s
    LEFT JOIN velveria.staffpositions p ON p.schoolid = s.schoolid AND p.posid = s.positionid
    WHERE s.schoolid = rptstafflist.schoolid::citext AND coalesce(s.deleted, false) = false
    ORDER BY 3
$$;

CREATE FUNCTION velveria.rptnonteachstaff(schoolid text DEFAULT NULL)
RETURNS TABLE (schoolid citext, teacherid citext, teachername text, gender citext, hiredate timestamp,
               phone citext, email citext, status citext, "position" citext, residence citext,
               religion citext, maritalstatus citext)
LANGUAGE sql STABLE AS $$
    SELECT l.schoolid, l.teacherid, l.teachername, l.gender, l.hiredate, l.phone, l.email, l.status,
           l."position", l.residence, l.religion, l.maritalstatus
    FROM velveria.rptstafflist(rptnonteachstaff.schoolid) l
    WHERE NOT l.teach
$$;

-- ---------------------------------------------------------------- results

-- Each student's position in class and in level (the class category) by total marks for the term.
CREATE VIEW velveria.termpositions AS
SELECT o.schoolid, o.studentid, o.termid, o.classid, o.catid, o.totalmarks,
       rank() OVER (PARTITION BY o.schoolid, o.termid, o.classid ORDER BY o.totalmarks DESC) AS classpos,
       rank() OVER (PARTITION BY o.schoolid, o.termid, o.catid ORDER BY o.totalmarks DESC) AS levelpos,
       count(*) OVER (PARTITION BY o.schoolid, o.termid, o.classid) AS roll,
       count(*) OVER (PARTITION BY o.schoolid, o.termid, o.catid) AS levelroll
FROM velveria.overalllevelsummary o;

CREATE FUNCTION velveria.rptoverallpos(schoolid text DEFAULT NULL, termid text DEFAULT NULL,
                                       classid text DEFAULT NULL, levelid text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, gender citext, termid citext, classid citext,
               totalmarks double precision, overallclasspos bigint, overalllevelpos bigint, classname citext,
               termname citext, academicyear citext, yearid citext, schoolid citext, catid citext,
               description citext)
LANGUAGE sql STABLE AS $$
    SELECT p.studentid, velveria.fullname(s.surname, s.firstname, s.othername), s.gender, p.termid, p.classid,
           p.totalmarks, p.classpos, p.levelpos, c.classname, t.termname, y.academicyear, t.yearid, p.schoolid,
           p.catid, cat.description
    FROM velveria.termpositions p
    JOIN pupil.students s ON s.schoolid = p.schoolid AND s.studentid = p.studentid
    JOIN velveria.term t ON t.schoolid = p.schoolid AND t.termid = p.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    LEFT JOIN velveria.classes c ON c.schoolid = p.schoolid AND c.classid = p.classid
    LEFT JOIN velveria.classcategory cat ON cat.schoolid = p.schoolid AND cat.categoryid = p.catid
    WHERE p.schoolid = rptoverallpos.schoolid::citext AND p.termid = rptoverallpos.termid::citext
      AND (nullif(rptoverallpos.classid, '') IS NULL OR p.classid = rptoverallpos.classid::citext)
      AND (nullif(rptoverallpos.levelid, '') IS NULL OR p.catid = rptoverallpos.levelid::citext)
    ORDER BY p.classpos
$$;

CREATE FUNCTION velveria.rptclassperform(schoolid text DEFAULT NULL, termid text DEFAULT NULL,
                                         classid text DEFAULT NULL)
RETURNS TABLE (studentid citext, termid citext, classid citext, subjectid citext, subjectname citext,
               studentname text, totalmarks double precision, grade citext, classposition citext,
               classname citext, termname citext, academicyear citext)
LANGUAGE sql STABLE AS $$
    SELECT a.studentid, a.termid, a.classid, a.subjectid, sub.subjectname,
           velveria.fullname(s.surname, s.firstname, s.othername), a.totalmarks, a.grade, a.classposition,
           c.classname, t.termname, y.academicyear
    FROM velveria.classassessmentsummary a
    JOIN pupil.students s ON s.schoolid = a.schoolid AND s.studentid = a.studentid
    JOIN velveria.term t ON t.schoolid = a.schoolid AND t.termid = a.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    LEFT JOIN velveria.subjects sub ON sub.schoolid = a.schoolid AND sub.subjectid = a.subjectid
    LEFT JOIN velveria.classes c ON c.schoolid = a.schoolid AND c.classid = a.classid
    WHERE a.schoolid = rptclassperform.schoolid::citext AND a.termid = rptclassperform.termid::citext
      AND a.classid = rptclassperform.classid::citext
    ORDER BY sub.sindex, sub.subjectname, a.totalmarks DESC
$$;

-- The terminal report: one row per student and confirmed subject, with the student's overall
-- positions, the class roll, attendance and the date the next term begins.
CREATE FUNCTION velveria.rptstdterminalrpt(schoolid text DEFAULT NULL, yearid text DEFAULT NULL,
    termid text DEFAULT NULL, classid text DEFAULT NULL, studentid text DEFAULT NULL,
    boarding text DEFAULT NULL, gender text DEFAULT NULL, teacherid text DEFAULT NULL)
RETURNS TABLE (classpos bigint, levelpos bigint, studentid citext, studentname text, gender citext,
               termid citext, classid citext, subjectid citext, totalmarks double precision, grade citext,
               classposition citext, levelposition citext, remarks citext, classname citext,
               subjectname citext, termname citext, academicyear citext, dayboarding text, house citext,
               name citext, teacherid citext, teachername text, yearid citext, schoolid citext, roll bigint,
               teacherinitials text, begindate timestamp, attendance text, levelroll bigint, subcat citext,
               stdpic bytea)
LANGUAGE sql STABLE AS $$
    SELECT p.classpos, p.levelpos, l.studentid, l.studentname, l.gender, l.termid, l.classid, a.subjectid,
           a.totalmarks, a.grade, a.classposition, a.levelposition, a.remarks, l.classname, sub.subjectname,
           l.termname, l.academicyear, l.dayboarding, l.house, l.name, ct.teacher_id,
           velveria.fullname(tc.surname, tc.firstname, tc.othernames),
           l.yearid, l.schoolid, p.roll,
           upper(left(coalesce(tc.firstname, ''), 1) || left(coalesce(tc.othernames, ''), 1)
                 || left(coalesce(tc.surname, ''), 1)),
           n.begindate,
           (SELECT count(*) FILTER (WHERE at.present) || ' / ' || count(*) FROM velveria.attendance at
             WHERE at.schoolid = l.schoolid AND at.studentid = l.studentid AND at.termid = l.termid),
           p.levelroll, sc.category, l.image
    FROM velveria.studentlist(rptstdterminalrpt.schoolid, rptstdterminalrpt.yearid, rptstdterminalrpt.termid,
             rptstdterminalrpt.classid, rptstdterminalrpt.studentid, rptstdterminalrpt.boarding,
             rptstdterminalrpt.gender) l
    JOIN velveria.classassessmentsummary a ON a.schoolid = l.schoolid AND a.studentid = l.studentid
         AND a.termid = l.termid AND a.classid = l.classid
    LEFT JOIN velveria.termpositions p ON p.schoolid = l.schoolid AND p.studentid = l.studentid
         AND p.termid = l.termid
    LEFT JOIN velveria.subjects sub ON sub.schoolid = a.schoolid AND sub.subjectid = a.subjectid
    LEFT JOIN velveria.subcategory sc ON sc.schoolid = sub.schoolid AND sc.subcatid = sub.subcat
    LEFT JOIN velveria.coursesteachers ct ON ct.school_id = a.schoolid AND ct.class_id = a.classid
         AND ct.course_id = a.subjectid AND ct.year_id = l.yearid
    LEFT JOIN velveria.staff tc ON tc.schoolid = ct.school_id AND tc.teacherid = ct.teacher_id
    LEFT JOIN velveria.nexttermbegins n ON n.schoolid = l.schoolid AND n.termid = l.termid
    WHERE nullif(rptstdterminalrpt.teacherid, '') IS NULL OR l.teacherid = rptstdterminalrpt.teacherid::citext
    ORDER BY l.classname, l.studentname, sc.sortindex, sub.sindex, sub.subjectname
$$;

-- The same for a whole class.
CREATE FUNCTION velveria.rptstdterminalrpts(schoolid text DEFAULT NULL, yearid text DEFAULT NULL,
    termid text DEFAULT NULL, classid text DEFAULT NULL, gender text DEFAULT NULL)
RETURNS TABLE (classpos bigint, levelpos bigint, studentid citext, studentname text, gender citext,
               termid citext, classid citext, subjectid citext, totalmarks double precision, grade citext,
               classposition citext, levelposition citext, remarks citext, classname citext,
               subjectname citext, termname citext, academicyear citext, dayboarding text, house citext,
               name citext, teacherid citext, teachername text, yearid citext, schoolid citext, roll bigint,
               teacherinitials text, begindate timestamp, attendance text, levelroll bigint, subcat citext,
               stdpic bytea)
LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.rptstdterminalrpt(rptstdterminalrpts.schoolid, rptstdterminalrpts.yearid,
        rptstdterminalrpts.termid, rptstdterminalrpts.classid, NULL, NULL, rptstdterminalrpts.gender, NULL)
$$;

-- The parts of each subject's total: one row per score type.
CREATE FUNCTION velveria.rptstdterminalrptdetails(schoolid text DEFAULT NULL, termid text DEFAULT NULL,
    classid text DEFAULT NULL, studentid text DEFAULT NULL, subjectid text DEFAULT NULL)
RETURNS TABLE (studentid citext, scoretype citext, classid citext, subjectid citext, termid citext,
               scoretotal double precision, subjectname citext, subcat citext)
LANGUAGE sql STABLE AS $$
    SELECT d.studentid, st.scoretype, d.classid, d.subjectid, d.termid, d.scoretotal, sub.subjectname,
           sc.category
    FROM velveria.classassessmentdetails d
    LEFT JOIN velveria.scoretypes st ON st.schoolid = d.schoolid AND st.scoretypeid = d.scoretypeid
    LEFT JOIN velveria.subjects sub ON sub.schoolid = d.schoolid AND sub.subjectid = d.subjectid
    LEFT JOIN velveria.subcategory sc ON sc.schoolid = sub.schoolid AND sc.subcatid = sub.subcat
    WHERE d.schoolid = rptstdterminalrptdetails.schoolid::citext
      AND d.termid = rptstdterminalrptdetails.termid::citext
      AND d.classid = rptstdterminalrptdetails.classid::citext
      AND (nullif(rptstdterminalrptdetails.studentid, '') IS NULL
           OR d.studentid = rptstdterminalrptdetails.studentid::citext)
      AND (nullif(rptstdterminalrptdetails.subjectid, '') IS NULL
           OR d.subjectid = rptstdterminalrptdetails.subjectid::citext)
    ORDER BY d.studentid, sub.sindex, st.sortindex
$$;

CREATE FUNCTION velveria.rptstdterminalrptdetailall(schoolid text DEFAULT NULL, termid text DEFAULT NULL,
                                                    classid text DEFAULT NULL)
RETURNS TABLE (studentid citext, scoretype citext, classid citext, subjectid citext, termid citext,
               scoretotal double precision, subjectname citext, subcat citext)
LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.rptstdterminalrptdetails(rptstdterminalrptdetailall.schoolid,
        rptstdterminalrptdetailall.termid, rptstdterminalrptdetailall.classid, NULL, NULL)
$$;

-- The remark categories shown on reports with the student's remark in each (StdRemark), and the
-- academic remark for the student's total marks (AccRemark).
CREATE FUNCTION velveria.rptstudentremarks(termid text DEFAULT NULL, studentid text DEFAULT NULL,
                                           classid text DEFAULT NULL)
RETURNS TABLE (remarkid citext, remarkname citext, remark citext, stdremark citext, accremark citext,
               studentid citext)
LANGUAGE sql STABLE AS $$
    SELECT r.remarkid, r.remarkname, r.descr, d.remark, ar.remark, sc.studentid
    FROM velveria.studentclasses sc
    JOIN velveria.classes c ON c.schoolid = sc.schoolid AND c.classid = sc.classid
    JOIN velveria.classcategory cat ON cat.schoolid = c.schoolid AND cat.categoryid = c.categoryid
    JOIN velveria.remarks r ON r.schoolid = sc.schoolid AND r.classgroupid = cat.groupid
         AND coalesce(r.reportshow, true)
    LEFT JOIN velveria.studentbehavioralremarks b ON b.schoolid = sc.schoolid AND b.studentid = sc.studentid
         AND b.termid = sc.termid
         AND b.remarkdetailid IN (SELECT x.detailid FROM velveria.remarksdetails x WHERE x.remarkid = r.remarkid)
    LEFT JOIN velveria.remarksdetails d ON d.detailid = b.remarkdetailid AND d.remarkid = r.remarkid
    LEFT JOIN velveria.overalllevelsummary o ON o.schoolid = sc.schoolid AND o.studentid = sc.studentid
         AND o.termid = sc.termid
    LEFT JOIN velveria.academic_remarks ar ON ar.schoolid = sc.schoolid AND ar.classgroupid = cat.groupid
         AND o.totalmarks BETWEEN ar.aggregatefrom AND ar.aggregateto
    WHERE sc.termid = rptstudentremarks.termid::citext
      AND (nullif(rptstudentremarks.classid, '') IS NULL OR sc.classid = rptstudentremarks.classid::citext)
      AND (nullif(rptstudentremarks.studentid, '') IS NULL OR sc.studentid = rptstudentremarks.studentid::citext)
    ORDER BY sc.studentid, r.remarkid
$$;

-- The grading system of a class group, for the key printed on reports (two columns).
CREATE FUNCTION velveria.rptgraderef(schoolid text DEFAULT NULL, classgroupid text DEFAULT NULL)
RETURNS TABLE (marks text, grade citext, remark citext, col text)
LANGUAGE sql STABLE AS $$
    SELECT g.marksfrom || ' - ' || g.marksto, g.grade, g.remark,
           ((row_number() OVER (ORDER BY g.marksfrom DESC) - 1) % 2 + 1)::text
    FROM velveria.gradingsystem g
    WHERE g.schoolid = rptgraderef.schoolid::citext AND g.classgroupid = rptgraderef.classgroupid::citext
    ORDER BY g.marksfrom DESC
$$;

-- General exam results shown on the student's term report.
CREATE FUNCTION velveria.rptindgenexam(termid text DEFAULT NULL, studentid text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, marks double precision, levelposition citext,
               termname citext, academicyear citext, classname citext, examname citext,
               markedover double precision, reporttitle citext)
LANGUAGE sql STABLE AS $$
    SELECT m.studentid, velveria.fullname(s.surname, s.firstname, s.othername), m.marks, m.levelposition,
           t.termname, y.academicyear, c.classname, e.examname, e.totalmarks, rt.reporttitle
    FROM velveria.genexammarks m
    JOIN velveria.genexamsetup e ON e.schoolid = m.schoolid AND e.examid = m.examid
    JOIN pupil.students s ON s.schoolid = m.schoolid AND s.studentid = m.studentid
    JOIN velveria.term t ON t.schoolid = m.schoolid AND t.termid = m.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    LEFT JOIN velveria.classes c ON c.schoolid = m.schoolid AND c.classid = m.classid
    LEFT JOIN velveria.genexamtitle rt ON rt.schoolid = m.schoolid
    WHERE m.termid = rptindgenexam.termid::citext AND m.studentid = rptindgenexam.studentid::citext
      AND coalesce(e.ontermreport, true)
    ORDER BY e.examname
$$;

CREATE FUNCTION velveria.rptgenexamclasspos(schoolid text DEFAULT NULL, termid text DEFAULT NULL,
                                            classid text DEFAULT NULL, examid text DEFAULT NULL)
RETURNS TABLE (studentid citext, studentname text, marks double precision, classposition citext,
               termname citext, academicyear citext, classname citext, examname citext,
               markedover double precision, reporttitle citext)
LANGUAGE sql STABLE AS $$
    SELECT m.studentid, velveria.fullname(s.surname, s.firstname, s.othername), m.marks, m.classposition,
           t.termname, y.academicyear, c.classname, e.examname, e.totalmarks, rt.reporttitle
    FROM velveria.genexammarks m
    JOIN pupil.students s ON s.schoolid = m.schoolid AND s.studentid = m.studentid
    LEFT JOIN velveria.genexamsetup e ON e.schoolid = m.schoolid AND e.examid = m.examid
    LEFT JOIN velveria.term t ON t.schoolid = m.schoolid AND t.termid = m.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    LEFT JOIN velveria.classes c ON c.schoolid = m.schoolid AND c.classid = m.classid
    LEFT JOIN velveria.genexamtitle rt ON rt.schoolid = m.schoolid
    WHERE m.schoolid = rptgenexamclasspos.schoolid::citext AND m.termid = rptgenexamclasspos.termid::citext
      AND m.classid = rptgenexamclasspos.classid::citext AND m.examid = rptgenexamclasspos.examid::citext
    ORDER BY m.marks DESC
$$;

-- ---------------------------------------------------------------- statistics by sex

-- Current students of the term counted by a grouping and sex; Percentage is the sex's share of
-- the group.
CREATE FUNCTION velveria.statsex(schoolid text, termid text)
RETURNS TABLE (studentid citext, gender citext, termname citext, academicyear citext, city citext,
               classgroup citext, classcategory citext, classname citext, denomination citext,
               disability citext, dormname citext, nationality citext, programname citext, religion citext,
               resstatus text, scholarship citext)
LANGUAGE sql STABLE AS $$
    SELECT l.studentid, l.gender, l.termname, l.academicyear, l.city, g.description, l.categorydescription,
           l.classname, l.denomination, l.disabilities, l.dormitory, l.nationality, p.programname,
           l.religion, l.dayboarding, l.name
    FROM velveria.studentlist(statsex.schoolid, NULL, statsex.termid, NULL, NULL, NULL, NULL) l
    LEFT JOIN velveria.classgroups g ON g.schoolid = l.schoolid AND g.groupid = l.groupid
    LEFT JOIN velveria.eduprograms p ON p.schoolid = l.schoolid AND p.programid = l.programid
$$;

CREATE FUNCTION velveria.rptstatsexall(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (total integer, termname citext, academicyear citext, female integer, male integer,
               fpercent numeric, mpercent numeric)
LANGUAGE sql STABLE AS $$
    SELECT count(*)::integer, min(s.termname), min(s.academicyear),
           count(*) FILTER (WHERE s.gender = 'Female')::integer, count(*) FILTER (WHERE s.gender = 'Male')::integer,
           round(100.0 * count(*) FILTER (WHERE s.gender = 'Female') / nullif(count(*), 0), 2),
           round(100.0 * count(*) FILTER (WHERE s.gender = 'Male') / nullif(count(*), 0), 2)
    FROM velveria.statsex(rptstatsexall.schoolid, rptstatsexall.termid) s
$$;

CREATE FUNCTION velveria.rptstatsexcities(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (total integer, city citext, termname citext, academicyear citext, gender citext, percentage numeric)
LANGUAGE sql STABLE AS $$
    SELECT count(*)::integer, s.city, s.termname, s.academicyear, s.gender,
           round(100.0 * count(*) / sum(count(*)) OVER (PARTITION BY s.city), 2)
    FROM velveria.statsex(rptstatsexcities.schoolid, rptstatsexcities.termid) s
    GROUP BY s.city, s.termname, s.academicyear, s.gender ORDER BY 2, 5
$$;

CREATE FUNCTION velveria.rptstatsexclasscategory(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (total integer, classgroup citext, classcategory citext, termname citext, academicyear citext,
               gender citext, percentage numeric)
LANGUAGE sql STABLE AS $$
    SELECT count(*)::integer, s.classgroup, s.classcategory, s.termname, s.academicyear, s.gender,
           round(100.0 * count(*) / sum(count(*)) OVER (PARTITION BY s.classgroup, s.classcategory), 2)
    FROM velveria.statsex(rptstatsexclasscategory.schoolid, rptstatsexclasscategory.termid) s
    GROUP BY s.classgroup, s.classcategory, s.termname, s.academicyear, s.gender ORDER BY 2, 3, 6
$$;

CREATE FUNCTION velveria.rptstatsexclasses(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (total integer, classcategory citext, classname citext, termname citext, academicyear citext,
               gender citext, percentage numeric)
LANGUAGE sql STABLE AS $$
    SELECT count(*)::integer, s.classcategory, s.classname, s.termname, s.academicyear, s.gender,
           round(100.0 * count(*) / sum(count(*)) OVER (PARTITION BY s.classcategory, s.classname), 2)
    FROM velveria.statsex(rptstatsexclasses.schoolid, rptstatsexclasses.termid) s
    GROUP BY s.classcategory, s.classname, s.termname, s.academicyear, s.gender ORDER BY 2, 3, 6
$$;

CREATE FUNCTION velveria.rptstatsexclassgroups(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (total integer, classgroup citext, termname citext, academicyear citext, gender citext,
               percentage numeric)
LANGUAGE sql STABLE AS $$
    SELECT count(*)::integer, s.classgroup, s.termname, s.academicyear, s.gender,
           round(100.0 * count(*) / sum(count(*)) OVER (PARTITION BY s.classgroup), 2)
    FROM velveria.statsex(rptstatsexclassgroups.schoolid, rptstatsexclassgroups.termid) s
    GROUP BY s.classgroup, s.termname, s.academicyear, s.gender ORDER BY 2, 5
$$;

CREATE FUNCTION velveria.rptstatsexdenomination(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (total integer, denomination citext, termname citext, academicyear citext, gender citext,
               percentage numeric)
LANGUAGE sql STABLE AS $$
    SELECT count(*)::integer, s.denomination, s.termname, s.academicyear, s.gender,
           round(100.0 * count(*) / sum(count(*)) OVER (PARTITION BY s.denomination), 2)
    FROM velveria.statsex(rptstatsexdenomination.schoolid, rptstatsexdenomination.termid) s
    GROUP BY s.denomination, s.termname, s.academicyear, s.gender ORDER BY 2, 5
$$;

CREATE FUNCTION velveria.rptstatsexdisability(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (total integer, disability citext, termname citext, academicyear citext, gender citext,
               percentage numeric)
LANGUAGE sql STABLE AS $$
    SELECT count(*)::integer, s.disability, s.termname, s.academicyear, s.gender,
           round(100.0 * count(*) / sum(count(*)) OVER (PARTITION BY s.disability), 2)
    FROM velveria.statsex(rptstatsexdisability.schoolid, rptstatsexdisability.termid) s
    GROUP BY s.disability, s.termname, s.academicyear, s.gender ORDER BY 2, 5
$$;

CREATE FUNCTION velveria.rptstatsexdormitory(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (total integer, dormname citext, termname citext, academicyear citext, gender citext,
               percentage numeric)
LANGUAGE sql STABLE AS $$
    SELECT count(*)::integer, s.dormname, s.termname, s.academicyear, s.gender,
           round(100.0 * count(*) / sum(count(*)) OVER (PARTITION BY s.dormname), 2)
    FROM velveria.statsex(rptstatsexdormitory.schoolid, rptstatsexdormitory.termid) s
    GROUP BY s.dormname, s.termname, s.academicyear, s.gender ORDER BY 2, 5
$$;

CREATE FUNCTION velveria.rptstatsexnationality(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (total integer, nationality citext, termname citext, academicyear citext, gender citext,
               percentage numeric)
LANGUAGE sql STABLE AS $$
    SELECT count(*)::integer, s.nationality, s.termname, s.academicyear, s.gender,
           round(100.0 * count(*) / sum(count(*)) OVER (PARTITION BY s.nationality), 2)
    FROM velveria.statsex(rptstatsexnationality.schoolid, rptstatsexnationality.termid) s
    GROUP BY s.nationality, s.termname, s.academicyear, s.gender ORDER BY 2, 5
$$;

CREATE FUNCTION velveria.rptstatsexprogram(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (total integer, programname citext, termname citext, academicyear citext, gender citext,
               percentage numeric)
LANGUAGE sql STABLE AS $$
    SELECT count(*)::integer, s.programname, s.termname, s.academicyear, s.gender,
           round(100.0 * count(*) / sum(count(*)) OVER (PARTITION BY s.programname), 2)
    FROM velveria.statsex(rptstatsexprogram.schoolid, rptstatsexprogram.termid) s
    GROUP BY s.programname, s.termname, s.academicyear, s.gender ORDER BY 2, 5
$$;

CREATE FUNCTION velveria.rptstatsexreligion(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (total integer, religion citext, termname citext, academicyear citext, gender citext,
               percentage numeric)
LANGUAGE sql STABLE AS $$
    SELECT count(*)::integer, s.religion, s.termname, s.academicyear, s.gender,
           round(100.0 * count(*) / sum(count(*)) OVER (PARTITION BY s.religion), 2)
    FROM velveria.statsex(rptstatsexreligion.schoolid, rptstatsexreligion.termid) s
    GROUP BY s.religion, s.termname, s.academicyear, s.gender ORDER BY 2, 5
$$;

CREATE FUNCTION velveria.rptstatsexresstatus(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (total integer, resstatus text, termname citext, academicyear citext, gender citext,
               percentage numeric)
LANGUAGE sql STABLE AS $$
    SELECT count(*)::integer, s.resstatus, s.termname, s.academicyear, s.gender,
           round(100.0 * count(*) / sum(count(*)) OVER (PARTITION BY s.resstatus), 2)
    FROM velveria.statsex(rptstatsexresstatus.schoolid, rptstatsexresstatus.termid) s
    GROUP BY s.resstatus, s.termname, s.academicyear, s.gender ORDER BY 2, 5
$$;

CREATE FUNCTION velveria.rptstatsexscholarship(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (total integer, scholarship citext, termname citext, academicyear citext, gender citext,
               percentage numeric)
LANGUAGE sql STABLE AS $$
    SELECT count(*)::integer, s.scholarship, s.termname, s.academicyear, s.gender,
           round(100.0 * count(*) / sum(count(*)) OVER (PARTITION BY s.scholarship), 2)
    FROM velveria.statsex(rptstatsexscholarship.schoolid, rptstatsexscholarship.termid) s
    GROUP BY s.scholarship, s.termname, s.academicyear, s.gender ORDER BY 2, 5
$$;

-- ---------------------------------------------------------------- balances

CREATE FUNCTION velveria.rptcurrentbalance(schoolid text DEFAULT NULL, classid text DEFAULT NULL,
                                           studentid text DEFAULT NULL, boarding text DEFAULT NULL)
RETURNS TABLE (studentid citext, schoolid citext, studentname text, classid citext, classname citext,
               termname citext, balbf double precision, addfees double precision, termfees double precision,
               scholarshipamount double precision, totalpmmts double precision, termfeeslesssch double precision,
               totaltermfees double precision, currentbalance double precision, dayboarding text,
               academicyear citext)
LANGUAGE sql STABLE AS $$
    SELECT b.studentid, b.schoolid, b.studentname, b.classid, b.classname, b.termname, b.balbf, b.addfees,
           b.termfees, b.scholarshipamount, b.totalpmmts, b.termfeeslesssch, b.totaltermfees, b.currentbalance,
           b.dayboarding, b.academicyear
    FROM myfinance.currentbalance b
    WHERE b.schoolid = rptcurrentbalance.schoolid::citext
      AND (nullif(rptcurrentbalance.classid, '') IS NULL OR b.classid = rptcurrentbalance.classid::citext)
      AND (nullif(rptcurrentbalance.studentid, '') IS NULL OR b.studentid = rptcurrentbalance.studentid::citext)
      AND (nullif(rptcurrentbalance.boarding, '') IS NULL
           OR (b.dayboarding = 'Boarding') = velveria.boardingflag(rptcurrentbalance.boarding))
    ORDER BY b.classname, b.studentname
$$;

CREATE FUNCTION velveria.rptfundcurrentbalance(schoolid text DEFAULT NULL, termid text DEFAULT NULL,
                                               studentid text DEFAULT NULL, classid text DEFAULT NULL)
RETURNS TABLE (studentid citext, schoolid citext, studentname text, classid citext, classname citext,
               termname citext, balbf double precision, academicyear citext, termfees double precision,
               totalpmmts double precision, totaltermfees double precision, currentbalance double precision,
               dayboarding text, termid citext)
LANGUAGE sql STABLE AS $$
    SELECT b.studentid, b.schoolid, b.studentname, b.classid, b.classname, b.termname, b.balbf, b.academicyear,
           b.termfees, b.totalpmmts, b.totaltermfees, b.currentbalance, b.dayboarding, b.termid
    FROM myfinance.currentfundbalance b
    WHERE b.schoolid = rptfundcurrentbalance.schoolid::citext
      AND (nullif(rptfundcurrentbalance.termid, '') IS NULL OR b.termid = rptfundcurrentbalance.termid::citext)
      AND (nullif(rptfundcurrentbalance.classid, '') IS NULL OR b.classid = rptfundcurrentbalance.classid::citext)
      AND (nullif(rptfundcurrentbalance.studentid, '') IS NULL
           OR b.studentid = rptfundcurrentbalance.studentid::citext)
    ORDER BY b.classname, b.studentname
$$;

CREATE FUNCTION velveria.rptbalancebfwd(schoolid text DEFAULT NULL, classid text DEFAULT NULL,
    studentid text DEFAULT NULL, termid text DEFAULT NULL, yearid text DEFAULT NULL)
RETURNS TABLE (studentid citext, schoolid citext, amount double precision, credit boolean, classname citext,
               studentname text, classid citext, termid citext, termname citext, yearid citext,
               academicyear citext)
LANGUAGE sql STABLE AS $$
    SELECT b.studentid, b.schoolid, b.amount, b.credit, b.classname, b.studentname, b.classid, b.termid,
           b.termname, b.yearid, b.academicyear
    FROM myfinance.balbforward b
    WHERE b.schoolid = rptbalancebfwd.schoolid::citext
      AND (nullif(rptbalancebfwd.classid, '') IS NULL OR b.classid = rptbalancebfwd.classid::citext)
      AND (nullif(rptbalancebfwd.studentid, '') IS NULL OR b.studentid = rptbalancebfwd.studentid::citext)
      AND (nullif(rptbalancebfwd.termid, '') IS NULL OR b.termid = rptbalancebfwd.termid::citext)
      AND (nullif(rptbalancebfwd.yearid, '') IS NULL OR b.yearid = rptbalancebfwd.yearid::citext)
    ORDER BY b.classname, b.studentname
$$;

-- The balance brought forward onto a bill: only a bill for the current term carries it.
CREATE FUNCTION myfinance.rptbalbfwd(schoolid text DEFAULT NULL, termid text DEFAULT NULL,
                                     studentid text DEFAULT NULL, iscurrent boolean DEFAULT NULL)
RETURNS TABLE (studentid citext, currentbalance double precision)
LANGUAGE sql STABLE AS $$
    SELECT b.studentid, b.amount FROM myfinance.balanceforward b
    WHERE b.schoolid = rptbalbfwd.schoolid::citext AND b.studentid = rptbalbfwd.studentid::citext
      AND coalesce(rptbalbfwd.iscurrent, false)
$$;

CREATE FUNCTION myfinance.rptfundbalbfwd(schoolid text DEFAULT NULL, termid text DEFAULT NULL,
                                         studentid text DEFAULT NULL, iscurrent boolean DEFAULT NULL)
RETURNS TABLE (studentid citext, currentbalance double precision)
LANGUAGE sql STABLE AS $$
    SELECT b.studentid, b.amount FROM myfinance.fundbalforward b
    WHERE b.schoolid = rptfundbalbfwd.schoolid::citext AND b.studentid = rptfundbalbfwd.studentid::citext
      AND coalesce(rptfundbalbfwd.iscurrent, false)
$$;

-- Students of the current term by whether their payments reach the permit share of their fees.
CREATE FUNCTION velveria.rptpermitstudents(schoolid text DEFAULT NULL, classid text DEFAULT NULL,
                                           studentid text DEFAULT NULL, ispermited boolean DEFAULT NULL)
RETURNS TABLE (schoolid citext, studentid citext, studentname text, classname citext, termname citext,
               academicyear citext, totaltermfees double precision, currentbalance double precision,
               totalpmmts double precision, dayboarding text, percentage numeric, expiry timestamp,
               permitedamount double precision)
LANGUAGE sql STABLE AS $$
    SELECT b.schoolid, b.studentid, b.studentname, b.classname, b.termname, b.academicyear, b.totaltermfees,
           b.currentbalance, b.totalpmmts, b.dayboarding, p.percentage, p.expiry,
           b.totaltermfees * p.percentage::double precision / 100
    FROM myfinance.currentbalance b
    JOIN velveria.permitsetup p ON p.schoolid = b.schoolid
    WHERE b.schoolid = rptpermitstudents.schoolid::citext
      AND (nullif(rptpermitstudents.classid, '') IS NULL OR b.classid = rptpermitstudents.classid::citext)
      AND (nullif(rptpermitstudents.studentid, '') IS NULL OR b.studentid = rptpermitstudents.studentid::citext)
      AND (rptpermitstudents.ispermited IS NULL
           OR (b.totalpmmts >= b.totaltermfees * p.percentage::double precision / 100) = rptpermitstudents.ispermited)
    ORDER BY b.classname, b.studentname
$$;

-- ---------------------------------------------------------------- bills and signatures

CREATE FUNCTION myfinance.rptgenericbill(schoolid text DEFAULT NULL, termid text DEFAULT NULL,
                                         classid text DEFAULT NULL, boarding boolean DEFAULT NULL)
RETURNS TABLE (termid citext, resstatus text, amount double precision, itemname citext, classname citext,
               termname citext, academicyear citext)
LANGUAGE sql STABLE AS $$
    SELECT f.termid, CASE WHEN f.boarding THEN 'Boarding' ELSE 'Day' END, f.amount, f.itemname, f.classname,
           f.termname, f.academicyear
    FROM velveria.getclassfees(rptgenericbill.schoolid, rptgenericbill.termid, rptgenericbill.classid,
                               rptgenericbill.boarding::text) f
$$;

CREATE FUNCTION myfinance.rptfinsignature(schoolid text DEFAULT NULL)
RETURNS TABLE (title citext, signature bytea, descr citext) LANGUAGE sql STABLE AS $$
    SELECT f.title, f.signature, f.descr FROM myfinance.finsignatures f
    WHERE f.schoolid = rptfinsignature.schoolid::citext AND coalesce(f.onbill, true)
$$;

CREATE FUNCTION myfinance.rptfundsign(schoolid text DEFAULT NULL)
RETURNS TABLE (title citext, signature bytea, descr citext) LANGUAGE sql STABLE AS $$
    SELECT f.title, f.signature, f.descr FROM myfinance.fundsign f
    WHERE f.schoolid = rptfundsign.schoolid::citext AND coalesce(f.onbill, true)
$$;

-- ---------------------------------------------------------------- payments

-- Fee payments of a term with the whole student record beside each (the student's key columns come
-- a second time as StudentID1 and SchoolID1).
CREATE FUNCTION velveria.rpttermpayments(schoolid text DEFAULT NULL, termid text DEFAULT NULL,
                                         studentid text DEFAULT NULL)
RETURNS TABLE (paymentid citext, studentid citext, schoolid citext, termid citext, amount double precision,
               payee citext, paymentas citext, paymenttype citext, credit boolean, paymentdate timestamp,
               receiptno citext, cashierid citext, balance double precision, bankid citext,
               paymentvoucher citext, studentid1 citext, schoolid1 citext, surname citext, firstname citext,
               othername citext, gender citext, dob timestamp, pob citext, postaddress citext, email citext,
               phoneno citext, passportno citext, nationalidcardno citext, religion citext,
               denomination citext, maritalstatus citext, doa timestamp, accountno citext,
               healthstatus citext, dormid citext, houseid citext, programid citext, countryid citext,
               languageid citext, cityid citext, placementtest double precision, notes citext,
               prevsch citext, prevclass citext, firsttermid citext, firstclassid citext,
               scholarshipid citext, image bytea, contenttype citext, graduated boolean,
               graddate timestamp, createdate timestamp, disabilities citext, bloodgroup citext,
               specialneed citext, studentname text)
LANGUAGE sql STABLE AS $$
    SELECT p.*, s.*, velveria.fullname(s.surname, s.firstname, s.othername)
    FROM myfinance.feespayment p
    JOIN pupil.students s ON s.schoolid = p.schoolid AND s.studentid = p.studentid
    WHERE p.schoolid = rpttermpayments.schoolid::citext
      AND (nullif(rpttermpayments.termid, '') IS NULL OR p.termid = rpttermpayments.termid::citext)
      AND (nullif(rpttermpayments.studentid, '') IS NULL OR p.studentid = rpttermpayments.studentid::citext)
    ORDER BY p.paymentdate
$$;

CREATE FUNCTION velveria.rpttermfundpays(schoolid text DEFAULT NULL, termid text DEFAULT NULL,
                                         studentid text DEFAULT NULL)
RETURNS TABLE (paymentid citext, studentid citext, schoolid citext, termid citext, amount double precision,
               payee citext, paymentas citext, paymenttype citext, paymentdate timestamp, receiptno citext,
               cashierid citext, balance double precision, bankid citext, paymentvoucher citext,
               studentname text)
LANGUAGE sql STABLE AS $$
    SELECT p.*, velveria.fullname(s.surname, s.firstname, s.othername)
    FROM myfinance.fundpayment p
    LEFT JOIN pupil.students s ON s.schoolid = p.schoolid AND s.studentid = p.studentid
    WHERE p.schoolid = rpttermfundpays.schoolid::citext
      AND (nullif(rpttermfundpays.termid, '') IS NULL OR p.termid = rpttermfundpays.termid::citext)
      AND (nullif(rpttermfundpays.studentid, '') IS NULL OR p.studentid = rpttermfundpays.studentid::citext)
    ORDER BY p.paymentdate
$$;

-- Fee payments between two days (both included), by student, class and day/boarding.
CREATE FUNCTION velveria.rptallfeespayments(schoolid text DEFAULT NULL, datefrom timestamp DEFAULT NULL,
    dateto timestamp DEFAULT NULL, studentid text DEFAULT NULL, classid text DEFAULT NULL,
    boarding text DEFAULT NULL)
RETURNS TABLE (studentid citext, schoolid citext, studentname text, classname citext, amount double precision,
               receiptno citext, paymentdate timestamp, dayboarding text, termid citext, termname citext,
               classid citext, academicyear citext, bankname citext, paymentvoucher citext,
               datefrom timestamp, dateto timestamp)
LANGUAGE sql STABLE AS $$
    SELECT p.studentid, p.schoolid, velveria.fullname(s.surname, s.firstname, s.othername), c.classname,
           p.amount, p.receiptno, p.paymentdate, velveria.dayboarding(sc.dormid), p.termid, t.termname,
           sc.classid, y.academicyear, bk.bankname, p.paymentvoucher, rptallfeespayments.datefrom,
           rptallfeespayments.dateto
    FROM myfinance.feespayment p
    LEFT JOIN pupil.students s ON s.schoolid = p.schoolid AND s.studentid = p.studentid
    LEFT JOIN velveria.studentclasses sc ON sc.schoolid = p.schoolid AND sc.studentid = p.studentid
         AND sc.termid = p.termid
    LEFT JOIN velveria.classes c ON c.schoolid = sc.schoolid AND c.classid = sc.classid
    LEFT JOIN velveria.term t ON t.schoolid = p.schoolid AND t.termid = p.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    LEFT JOIN myfinance.banks bk ON bk.schoolid = p.schoolid AND bk.bankid = p.bankid
    WHERE p.schoolid = rptallfeespayments.schoolid::citext
      AND p.paymentdate >= rptallfeespayments.datefrom::date
      AND p.paymentdate < rptallfeespayments.dateto::date + 1
      AND (nullif(rptallfeespayments.studentid, '') IS NULL OR p.studentid = rptallfeespayments.studentid::citext)
      AND (nullif(rptallfeespayments.classid, '') IS NULL OR sc.classid = rptallfeespayments.classid::citext)
      AND (nullif(rptallfeespayments.boarding, '') IS NULL
           OR (velveria.dayboarding(sc.dormid) = 'Boarding') = velveria.boardingflag(rptallfeespayments.boarding))
    ORDER BY p.paymentdate
$$;

CREATE FUNCTION velveria.rpttodayfeespayments(schoolid text DEFAULT NULL, studentid text DEFAULT NULL,
                                              classid text DEFAULT NULL, boarding text DEFAULT NULL)
RETURNS TABLE (studentid citext, schoolid citext, studentname text, classname citext, amount double precision,
               receiptno citext, paymentdate timestamp, dayboarding text, termid citext, termname citext,
               classid citext, academicyear citext, bankname citext, paymentvoucher citext)
LANGUAGE sql STABLE AS $$
    SELECT p.studentid, p.schoolid, p.studentname, p.classname, p.amount, p.receiptno, p.paymentdate,
           p.dayboarding, p.termid, p.termname, p.classid, p.academicyear, p.bankname, p.paymentvoucher
    FROM velveria.rptallfeespayments(rpttodayfeespayments.schoolid, current_date, current_date,
        rpttodayfeespayments.studentid, rpttodayfeespayments.classid, rpttodayfeespayments.boarding) p
$$;

CREATE FUNCTION velveria.rpttodayfundpayments(schoolid text DEFAULT NULL, studentid text DEFAULT NULL,
                                              classid text DEFAULT NULL)
RETURNS TABLE (studentid citext, schoolid citext, studentname text, classname citext, amount double precision,
               receiptno citext, paymentdate timestamp, dayboarding text, termid citext, termname citext,
               classid citext, academicyear citext, bankname citext, paymentvoucher citext)
LANGUAGE sql STABLE AS $$
    SELECT p.studentid, p.schoolid, velveria.fullname(s.surname, s.firstname, s.othername), c.classname,
           p.amount, p.receiptno, p.paymentdate, velveria.dayboarding(sc.dormid), p.termid, t.termname,
           sc.classid, y.academicyear, bk.bankname, p.paymentvoucher
    FROM myfinance.fundpayment p
    LEFT JOIN pupil.students s ON s.schoolid = p.schoolid AND s.studentid = p.studentid
    LEFT JOIN velveria.studentclasses sc ON sc.schoolid = p.schoolid AND sc.studentid = p.studentid
         AND sc.termid = p.termid
    LEFT JOIN velveria.classes c ON c.schoolid = sc.schoolid AND c.classid = sc.classid
    LEFT JOIN velveria.term t ON t.schoolid = p.schoolid AND t.termid = p.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    LEFT JOIN myfinance.banks bk ON bk.schoolid = p.schoolid AND bk.bankid = p.bankid
    WHERE p.schoolid = rpttodayfundpayments.schoolid::citext AND p.paymentdate::date = current_date
      AND (nullif(rpttodayfundpayments.studentid, '') IS NULL OR p.studentid = rpttodayfundpayments.studentid::citext)
      AND (nullif(rpttodayfundpayments.classid, '') IS NULL OR sc.classid = rpttodayfundpayments.classid::citext)
    ORDER BY p.paymentdate
$$;

-- Other payments between two days (both included); with no school, those of every school.
CREATE FUNCTION velveria.rptallotherpayments(schoolid text DEFAULT NULL, datefrom timestamp DEFAULT NULL,
    dateto timestamp DEFAULT NULL, paymenttypeid text DEFAULT NULL)
RETURNS TABLE (termid citext, schoolid citext, type citext, amount double precision, descr citext,
               receiptno citext, cashierid citext, paymentdate timestamp, termname citext, academicyear citext,
               datefrom timestamp, dateto timestamp)
LANGUAGE sql STABLE AS $$
    SELECT p.termid, p.schoolid, pt.type, p.amount, p.descr, p.receiptno, p.cashierid, p.paymentdate,
           t.termname, y.academicyear, rptallotherpayments.datefrom, rptallotherpayments.dateto
    FROM myfinance.otherpayment p
    LEFT JOIN velveria.paymenttypes pt ON pt.schoolid = p.schoolid AND pt.typeid = p.paymenttypeid
    LEFT JOIN velveria.term t ON t.schoolid = p.schoolid AND t.termid = p.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    WHERE (nullif(rptallotherpayments.schoolid, '') IS NULL OR p.schoolid = rptallotherpayments.schoolid::citext)
      AND p.paymentdate >= rptallotherpayments.datefrom::date
      AND p.paymentdate < rptallotherpayments.dateto::date + 1
      AND (nullif(rptallotherpayments.paymenttypeid, '') IS NULL
           OR p.paymenttypeid = rptallotherpayments.paymenttypeid::citext)
    ORDER BY p.paymentdate
$$;

CREATE FUNCTION velveria.rpttodayotherpayments()
RETURNS TABLE (termid citext, schoolid citext, type citext, amount double precision, descr citext,
               receiptno citext, cashierid citext, paymentdate timestamp, termname citext, academicyear citext)
LANGUAGE sql STABLE AS $$
    SELECT p.termid, p.schoolid, p.type, p.amount, p.descr, p.receiptno, p.cashierid, p.paymentdate, p.termname,
           p.academicyear
    FROM velveria.rptallotherpayments(NULL, current_date, current_date, NULL) p
$$;

-- Takings between two days by kind: school fees, fund, and each type of other payment; TotalFees
-- is the sum of all.
CREATE FUNCTION velveria.rptallcombinedpayments(schoolid text DEFAULT NULL, datefrom timestamp DEFAULT NULL,
                                                dateto timestamp DEFAULT NULL)
RETURNS TABLE (ammt double precision, type text, totalfees double precision, academicyear citext,
               termname citext, datefrom timestamp, dateto timestamp)
LANGUAGE sql STABLE AS $$
    SELECT sum(k.amount), k.type, sum(sum(k.amount)) OVER (), min(y.academicyear), min(t.termname),
           rptallcombinedpayments.datefrom, rptallcombinedpayments.dateto
    FROM (SELECT p.schoolid, p.termid, p.amount, p.paymentdate, 'School Fees'::text AS type
            FROM myfinance.feespayment p
          UNION ALL
          SELECT p.schoolid, p.termid, p.amount, p.paymentdate, 'Fund' FROM myfinance.fundpayment p
          UNION ALL
          SELECT p.schoolid, p.termid, p.amount, p.paymentdate, coalesce(pt.type, 'Other')::text
            FROM myfinance.otherpayment p
            LEFT JOIN velveria.paymenttypes pt ON pt.schoolid = p.schoolid AND pt.typeid = p.paymenttypeid) k
    LEFT JOIN velveria.term t ON t.schoolid = k.schoolid AND t.termid = k.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    WHERE (nullif(rptallcombinedpayments.schoolid, '') IS NULL OR k.schoolid = rptallcombinedpayments.schoolid::citext)
      AND k.paymentdate >= rptallcombinedpayments.datefrom::date
      AND k.paymentdate < rptallcombinedpayments.dateto::date + 1
    GROUP BY k.type
    ORDER BY k.type
$$;

CREATE FUNCTION velveria.rpttodaycombinedpayments()
RETURNS TABLE (ammt double precision, type text, academicyear citext, termname citext, totalfees double precision)
LANGUAGE sql STABLE AS $$
    SELECT c.ammt, c.type, c.academicyear, c.termname, c.totalfees
    FROM velveria.rptallcombinedpayments(NULL, current_date, current_date) c
$$;

-- Itemised fee takings between two days, by item.
CREATE FUNCTION myfinance.rptperiodicitemized(schoolid text DEFAULT NULL, datefrom timestamp DEFAULT NULL,
                                              dateto timestamp DEFAULT NULL)
RETURNS TABLE (ammt double precision, itemdesc citext, academicyear citext, termname citext,
               datefrom timestamp, dateto timestamp)
LANGUAGE sql STABLE AS $$
    SELECT sum(i.paid), i.itemdesc, min(y.academicyear), min(t.termname), rptperiodicitemized.datefrom,
           rptperiodicitemized.dateto
    FROM myfinance.itemizedfeespaymentsrpt i
    LEFT JOIN velveria.term t ON t.schoolid = i.schoolid AND t.termid = i.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    WHERE i.schoolid = rptperiodicitemized.schoolid::citext
      AND i.datepaid >= rptperiodicitemized.datefrom::date AND i.datepaid < rptperiodicitemized.dateto::date + 1
    GROUP BY i.itemdesc
    ORDER BY i.itemdesc
$$;

CREATE FUNCTION myfinance.rpttodayitemized(schoolid text DEFAULT NULL)
RETURNS TABLE (ammt double precision, itemdesc citext, academicyear citext, termname citext)
LANGUAGE sql STABLE AS $$
    SELECT i.ammt, i.itemdesc, i.academicyear, i.termname
    FROM myfinance.rptperiodicitemized(rpttodayitemized.schoolid, current_date, current_date) i
$$;

-- ---------------------------------------------------------------- expenses

CREATE FUNCTION myfinance.rptexpenses(schoolid text DEFAULT NULL, datefrom timestamp DEFAULT NULL,
                                      dateto timestamp DEFAULT NULL)
RETURNS TABLE (invoiceno citext, cashierid citext, expensedate timestamp, descr citext, expensetype citext,
               amount double precision, datefrom timestamp, dateto timestamp)
LANGUAGE sql STABLE AS $$
    SELECT e.invoiceno, e.cashierid, e.expensedate, e.descr, et.expensetype, e.amount, rptexpenses.datefrom,
           rptexpenses.dateto
    FROM myfinance.expenses e
    LEFT JOIN myfinance.expensetypes et ON et.schoolid = e.schoolid AND et.expensetypeid = e.expensetypeid
    WHERE e.schoolid = rptexpenses.schoolid::citext
      AND e.expensedate >= rptexpenses.datefrom::date AND e.expensedate < rptexpenses.dateto::date + 1
    ORDER BY e.expensedate
$$;

-- Each expense type against the fee item it is matched with: expenses, itemised receipts and the
-- difference over the period.
CREATE FUNCTION myfinance.rptfeesexpense(schoolid text DEFAULT NULL, datefrom timestamp DEFAULT NULL,
                                         dateto timestamp DEFAULT NULL)
RETURNS TABLE (expensetype citext, expenses double precision, itemname citext, receipts double precision,
               diff double precision, datefrom timestamp, dateto timestamp)
LANGUAGE sql STABLE AS $$
    SELECT et.expensetype, x.expenses, fi.itemname, r.receipts, r.receipts - x.expenses,
           rptfeesexpense.datefrom, rptfeesexpense.dateto
    FROM myfinance.feesexpensematch m
    LEFT JOIN myfinance.expensetypes et ON et.schoolid = m.schoolid AND et.expensetypeid = m.expensetype
    LEFT JOIN velveria.feesitems fi ON fi.schoolid = m.schoolid AND fi.feesitemid = m.feesitem
    CROSS JOIN LATERAL (
        SELECT coalesce(sum(e.amount), 0) AS expenses FROM myfinance.expenses e
        WHERE e.schoolid = m.schoolid AND e.expensetypeid = m.expensetype
          AND e.expensedate >= rptfeesexpense.datefrom::date AND e.expensedate < rptfeesexpense.dateto::date + 1) x
    CROSS JOIN LATERAL (
        SELECT coalesce(sum(i.paid), 0) AS receipts FROM myfinance.itemizedfeespaymentsrpt i
        WHERE i.schoolid = m.schoolid AND i.feesitemid = m.feesitem
          AND i.datepaid >= rptfeesexpense.datefrom::date AND i.datepaid < rptfeesexpense.dateto::date + 1) r
    WHERE m.schoolid = rptfeesexpense.schoolid::citext
    ORDER BY et.expensetype
$$;

-- ---------------------------------------------------------------- library

CREATE FUNCTION ilibrary.rptbibsbycollection(collectid text DEFAULT NULL, mediatypeid text DEFAULT NULL)
RETURNS TABLE (title citext, author citext, callnumber text, mediatype citext, collectiontype citext,
               copies integer, createdate timestamp)
LANGUAGE sql STABLE AS $$
    SELECT b.title, b.author, concat_ws(' ', b.callnmbr1, b.callnmbr2, b.callnmbr3), m.description,
           c.description, (SELECT count(*)::integer FROM ilibrary.bibliocopy x WHERE x.bibid = b.bibid),
           b.createdate
    FROM ilibrary.biblio b
    LEFT JOIN ilibrary.mediatypes m ON m.mediaid = b.mediaid
    LEFT JOIN ilibrary.collections c ON c.collectid = b.collectid
    WHERE (coalesce(rptbibsbycollection.collectid, '') IN ('', '0') OR b.collectid = rptbibsbycollection.collectid::citext)
      AND (coalesce(rptbibsbycollection.mediatypeid, '') IN ('', '0') OR b.mediaid = rptbibsbycollection.mediatypeid::citext)
    ORDER BY b.title
$$;

CREATE FUNCTION ilibrary.rptbibsbystatus(status text DEFAULT NULL)
RETURNS TABLE (title citext, author citext, callnumber text, mediatype citext, collectiontype citext,
               createdate timestamp, barcodenm citext, duebackdate timestamp, cardnumber citext, status citext)
LANGUAGE sql STABLE AS $$
    SELECT b.title, b.author, concat_ws(' ', b.callnmbr1, b.callnmbr2, b.callnmbr3), m.description,
           c.description, b.createdate, x.barcodenm, x.duebackdate, x.memberid, s.description
    FROM ilibrary.bibliocopy x
    JOIN ilibrary.biblio b ON b.bibid = x.bibid
    LEFT JOIN ilibrary.mediatypes m ON m.mediaid = b.mediaid
    LEFT JOIN ilibrary.collections c ON c.collectid = b.collectid
    LEFT JOIN ilibrary.bibliostatus s ON s.code = x.statuscode
    WHERE coalesce(rptbibsbystatus.status, '') = '' OR x.statuscode = rptbibsbystatus.status::citext
    ORDER BY b.title
$$;

CREATE FUNCTION ilibrary.rptcopies(barcode text DEFAULT NULL)
RETURNS TABLE (bibid citext, barcodenm citext, copyid integer, title citext, callnumber text, author citext,
               description citext)
LANGUAGE sql STABLE AS $$
    SELECT x.bibid, x.barcodenm, x.copyid, b.title, concat_ws(' ', b.callnmbr1, b.callnmbr2, b.callnmbr3),
           b.author, x.copydesc
    FROM ilibrary.bibliocopy x JOIN ilibrary.biblio b ON b.bibid = x.bibid
    WHERE coalesce(rptcopies.barcode, '') = '' OR x.barcodenm = rptcopies.barcode::citext
    ORDER BY x.barcodenm
$$;

CREATE FUNCTION ilibrary.rptoverduebibs()
RETURNS TABLE (checkout timestamp, barcodenm citext, duedate timestamp, memberid citext, membername text,
               author citext, material citext, title citext, dayslate integer)
LANGUAGE sql STABLE AS $$
    SELECT x.statusbegindate, x.barcodenm, x.duebackdate, x.memberid,
           velveria.fullname(mb.lastname, mb.firstname, mb.othername), b.author, m.description, b.title,
           current_date - x.duebackdate::date
    FROM ilibrary.bibliocopy x
    JOIN ilibrary.biblio b ON b.bibid = x.bibid
    LEFT JOIN ilibrary.members mb ON mb.memberid = x.memberid
    LEFT JOIN ilibrary.mediatypes m ON m.mediaid = b.mediaid
    WHERE x.statuscode = 'out' AND x.duebackdate::date < current_date
    ORDER BY x.duebackdate
$$;
