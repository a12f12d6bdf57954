-- What the site needs to start and show its first screens. No licence row (the licence check stays
-- in force) and no user: the first administrator is made through the program's own SysUsers.

-- Themes the site holds in App_Themes (Theme1 is the pages' fallback).
INSERT INTO velveria.themes (theme_id, name) VALUES ('Theme1', 'Theme1'), ('Theme5', 'Theme5');

INSERT INTO velveria.country (countryid, country) VALUES
    ('GH', 'Ghana'), ('NG', 'Nigeria'), ('TG', 'Togo'), ('BF', 'Burkina Faso'), ('CI', 'Cote d''Ivoire'),
    ('GB', 'United Kingdom'), ('US', 'United States');

INSERT INTO velveria.school (schoolid, name, countryid, themeid, generateid, initials)
VALUES ('SCH01', 'Sample Secondary School', 'GH', 'Theme5', false, 'SSS');

-- The current school year and term.
INSERT INTO velveria.schoolyear (schoolid, yearid, academicyear, abbrev, iscurrent)
VALUES ('SCH01', 'ACY001', '2026/2027', '26/27', true);

INSERT INTO velveria.term (termid, schoolid, yearid, termname, beginningdate, endingdate, iscurrent, sortindex)
VALUES ('TE001', 'SCH01', 'ACY001', 'First Term', '2026-09-07', '2026-12-18', true, 1);

-- A profile is a role: each user's ProfileID names one, and sign-in lands on its LinkPath.
INSERT INTO velveria.profiles (profileid, desiredname, linkpath, seenbyadmin) VALUES
    ('Administrator', 'Administrator', 'myAdministrator/Default.aspx', true),
    ('Head', 'Head Teacher', 'myHead/Default.aspx', true),
    ('Records', 'Records Officer', 'myRecords/Default.aspx', true),
    ('Teacher', 'Teacher', 'myTeacher/Default.aspx', true),
    ('Bursary', 'Bursar', 'myFinance/Default.aspx', true),
    ('Cashier', 'Cashier', 'myCashier/Default.aspx', true),
    ('Fund', 'Fund Officer', 'myFund/Default.aspx', true),
    ('Librarian', 'Librarian', 'myLibrary/Default.aspx', true),
    ('Parent', 'Parent', 'myParent/Default.aspx', true),
    ('Students', 'Student', 'myStudent/Default.aspx', true);

-- Lookup lists of the first setup screens.
INSERT INTO velveria.titles (title) VALUES ('Mr'), ('Mrs'), ('Miss'), ('Ms'), ('Dr'), ('Rev'), ('Prof');

INSERT INTO velveria.educationlevel (id, level) VALUES
    ('1', 'None'), ('2', 'Primary'), ('3', 'Secondary'), ('4', 'Tertiary');

INSERT INTO velveria.religion (religion, sortorder) VALUES
    ('Christian', 1), ('Muslim', 2), ('Traditional', 3), ('Other', 4);

INSERT INTO velveria.denomination (relid, denomination, sortorder)
SELECT r.id, d.name, d.n
FROM velveria.religion r,
     (VALUES ('Catholic', 1), ('Anglican', 2), ('Methodist', 3), ('Presbyterian', 4), ('Pentecostal', 5)) d(name, n)
WHERE r.religion = 'Christian';

INSERT INTO velveria.language (languageid, language) VALUES ('EN', 'English'), ('FR', 'French');

INSERT INTO velveria.reportformat (id, format, descr) VALUES
    (1, 'pdf', 'PDF document'), (2, 'Word', 'Word document'), (3, 'Excel', 'Excel workbook');

INSERT INTO velveria.studentreports (reportname) VALUES ('Terminal Report'), ('Student Demographics');

-- Library: the statuses and member types the library code looks up by description.
INSERT INTO ilibrary.bibliostatus (code, description, default_flg, canchange) VALUES
    ('in', 'Checked In', true, true), ('out', 'Checked Out', false, false),
    ('crt', 'Shelving Cart', false, true), ('hld', 'On Hold', false, false),
    ('dmg', 'Damaged', false, true), ('lst', 'Lost', false, true);

INSERT INTO ilibrary.membertypes (typeid, description, maxfines, default_flg) VALUES
    ('Students', 'Students', 0, true), ('Lecturers', 'Lecturers', 0, false);

INSERT INTO ilibrary.mediatypes (mediaid, description, default_flg) VALUES ('BK', 'Book', true);

INSERT INTO ilibrary.collections (collectid, description, default_flg, daysdue, dayfine) VALUES
    ('GEN', 'General', true, 14, 0);
