-- Views that the pages' own SQL reads, defined from the tables in the plainest way that gives their
-- readers the columns they use.

-- A person's name as the pages build it: "Surname, First Other".
CREATE FUNCTION velveria.fullname(surname text, firstname text, othernames text) RETURNS text
LANGUAGE sql IMMUTABLE AS $$
    SELECT trim(coalesce(surname, '') || ', ' || coalesce(firstname, '') || ' ' || coalesce(othernames, ''))
$$;

-- 'Boarding' for a student placed in a dormitory for the term, else 'Day'.
CREATE FUNCTION velveria.dayboarding(dormid text) RETURNS text
LANGUAGE sql IMMUTABLE AS $$
    SELECT CASE WHEN coalesce(dormid, '') = '' THEN 'Day' ELSE 'Boarding' END
$$;

-- The staff under the name the pages' SQL uses.
CREATE VIEW velveria.teachers AS
SELECT * FROM velveria.staff;

-- Teachers assigned to subjects and classes in the current school year.
CREATE VIEW velveria.currentteachers AS
SELECT ct.id, ct.school_id, ct.course_id, ct.teacher_id, ct.year_id, ct.class_id,
       velveria.fullname(s.surname, s.firstname, s.othernames) AS teachername
FROM velveria.coursesteachers ct
JOIN velveria.schoolyear y ON y.schoolid = ct.school_id AND y.yearid = ct.year_id AND y.iscurrent
LEFT JOIN velveria.staff s ON s.schoolid = ct.school_id AND s.teacherid = ct.teacher_id;

-- Every subject a teacher takes in a class, by school year.
CREATE VIEW velveria.teachersubjects AS
SELECT ct.school_id AS schoolid, ct.year_id AS yearid, ct.teacher_id AS teacherid,
       velveria.fullname(s.surname, s.firstname, s.othernames) AS teachername,
       ct.class_id AS classid, c.classname, ct.course_id AS subjectid, sub.subjectname
FROM velveria.coursesteachers ct
LEFT JOIN velveria.classes c ON c.schoolid = ct.school_id AND c.classid = ct.class_id
LEFT JOIN velveria.subjects sub ON sub.schoolid = ct.school_id AND sub.subjectid = ct.course_id
LEFT JOIN velveria.staff s ON s.schoolid = ct.school_id AND s.teacherid = ct.teacher_id;

-- Students placed in a class for the current term.
CREATE VIEW velveria.currentstudents AS
SELECT s.studentid, velveria.fullname(s.surname, s.firstname, s.othername) AS studentname, s.gender,
       s.houseid, s.schoolid, sc.classid, sc.dormid, sc.scholarshipid, s.programid, c.categoryid,
       c.teacherid, sc.termid
FROM velveria.studentclasses sc
JOIN velveria.term t ON t.schoolid = sc.schoolid AND t.termid = sc.termid AND t.iscurrent
JOIN pupil.students s ON s.schoolid = sc.schoolid AND s.studentid = sc.studentid
LEFT JOIN velveria.classes c ON c.schoolid = sc.schoolid AND c.classid = sc.classid;

-- Subjects whose term assessment a class has confirmed (summaries written), with the teacher of
-- that subject in that class for the term's year.
CREATE VIEW velveria.confirmedassessment AS
SELECT DISTINCT a.schoolid, a.termid, a.classid, c.classname, a.subjectid, sub.subjectname,
       ct.teacher_id, velveria.fullname(s.surname, s.firstname, s.othernames) AS teachername
FROM velveria.classassessmentsummary a
JOIN velveria.term t ON t.schoolid = a.schoolid AND t.termid = a.termid
LEFT JOIN velveria.classes c ON c.schoolid = a.schoolid AND c.classid = a.classid
LEFT JOIN velveria.subjects sub ON sub.schoolid = a.schoolid AND sub.subjectid = a.subjectid
LEFT JOIN velveria.coursesteachers ct ON ct.school_id = a.schoolid AND ct.class_id = a.classid
     AND ct.course_id = a.subjectid AND ct.year_id = t.yearid
LEFT JOIN velveria.staff s ON s.schoolid = ct.school_id AND s.teacherid = ct.teacher_id;

-- Balances brought forward, with the student's name and the class and term they were taken in.
CREATE VIEW myfinance.balbforward AS
SELECT b.studentid, b.schoolid, b.amount, b.credit,
       velveria.fullname(s.surname, s.firstname, s.othername) AS studentname,
       b.classid, c.classname, b.termid, t.termname, t.yearid, y.academicyear
FROM myfinance.balanceforward b
LEFT JOIN pupil.students s ON s.schoolid = b.schoolid AND s.studentid = b.studentid
LEFT JOIN velveria.classes c ON c.schoolid = b.schoolid AND c.classid = b.classid
LEFT JOIN velveria.term t ON t.schoolid = b.schoolid AND t.termid = b.termid
LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid;

CREATE VIEW myfinance.fundbalbforward AS
SELECT b.studentid, b.schoolid, b.amount, b.credit,
       velveria.fullname(s.surname, s.firstname, s.othername) AS studentname,
       b.classid, c.classname, b.termid, t.termname, t.yearid, y.academicyear
FROM myfinance.fundbalforward b
LEFT JOIN pupil.students s ON s.schoolid = b.schoolid AND s.studentid = b.studentid
LEFT JOIN velveria.classes c ON c.schoolid = b.schoolid AND c.classid = b.classid
LEFT JOIN velveria.term t ON t.schoolid = b.schoolid AND t.termid = b.termid
LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid;

-- What each current student owes for the current term:
--   TermFees          the class's fees for the term (day or boarding rate);
--   ScholarshipAmount the part of those fees the student's scholarship waives;
--   TermFeesLessSch   TermFees less the waiver;
--   ADDFees           the student's additional fees for the term;
--   BalBF             the balance brought forward;
--   TotalTermFees     BalBF + ADDFees + TermFeesLessSch;
--   TotalPmmts        the fees paid in the term;
--   CurrentBalance    TotalTermFees - TotalPmmts.
CREATE VIEW myfinance.currentbalance AS
SELECT f.*, f.balbf + f.addfees + f.termfeeslesssch AS totaltermfees,
       f.balbf + f.addfees + f.termfeeslesssch - f.totalpmmts AS currentbalance
FROM (
    SELECT cs.studentid, cs.schoolid, cs.studentname, cs.classid, c.classname, cs.termid, t.termname,
           y.academicyear, velveria.dayboarding(cs.dormid) AS dayboarding,
           coalesce(b.amount, 0) AS balbf, fee.termfees, fee.scholarshipamount,
           fee.termfees - fee.scholarshipamount AS termfeeslesssch,
           (SELECT coalesce(sum(a.amount), 0) FROM myfinance.additionalstudentfees a
             WHERE a.schoolid = cs.schoolid AND a.studentid = cs.studentid AND a.termid = cs.termid) AS addfees,
           (SELECT coalesce(sum(p.amount), 0) FROM myfinance.feespayment p
             WHERE p.schoolid = cs.schoolid AND p.studentid = cs.studentid AND p.termid = cs.termid) AS totalpmmts
    FROM velveria.currentstudents cs
    JOIN velveria.term t ON t.schoolid = cs.schoolid AND t.termid = cs.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    LEFT JOIN velveria.classes c ON c.schoolid = cs.schoolid AND c.classid = cs.classid
    LEFT JOIN myfinance.balanceforward b ON b.schoolid = cs.schoolid AND b.studentid = cs.studentid
    CROSS JOIN LATERAL (
        SELECT coalesce(sum(fs.amount), 0) AS termfees,
               coalesce(sum(fs.amount * w.percentage / 100), 0)::double precision AS scholarshipamount
        FROM velveria.feessetup fs
        LEFT JOIN velveria.scholarshipwaivinglist w ON w.schoolid = fs.schoolid
             AND w.scholarshipid = cs.scholarshipid AND w.feesitemid = fs.feesitemid
        WHERE fs.schoolid = cs.schoolid AND fs.termid = cs.termid AND fs.classid = cs.classid
          AND fs.boarding = (velveria.dayboarding(cs.dormid) = 'Boarding')
    ) fee
) f;

-- The same for the fund: the term's fund items, the fund balance brought forward and fund payments.
CREATE VIEW myfinance.currentfundbalance AS
SELECT f.*, f.balbf + f.termfees AS totaltermfees, f.balbf + f.termfees - f.totalpmmts AS currentbalance
FROM (
    SELECT cs.studentid, cs.schoolid, cs.studentname, cs.classid, c.classname, cs.termid, t.termname,
           y.academicyear, velveria.dayboarding(cs.dormid) AS dayboarding,
           coalesce(b.amount, 0) AS balbf,
           (SELECT coalesce(sum(fs.amount), 0) FROM velveria.fundsetup fs
             WHERE fs.schoolid = cs.schoolid AND fs.termid = cs.termid) AS termfees,
           (SELECT coalesce(sum(p.amount), 0) FROM myfinance.fundpayment p
             WHERE p.schoolid = cs.schoolid AND p.studentid = cs.studentid AND p.termid = cs.termid) AS totalpmmts
    FROM velveria.currentstudents cs
    JOIN velveria.term t ON t.schoolid = cs.schoolid AND t.termid = cs.termid
    LEFT JOIN velveria.schoolyear y ON y.schoolid = t.schoolid AND y.yearid = t.yearid
    LEFT JOIN velveria.classes c ON c.schoolid = cs.schoolid AND c.classid = cs.classid
    LEFT JOIN myfinance.fundbalforward b ON b.schoolid = cs.schoolid AND b.studentid = cs.studentid
) f;
