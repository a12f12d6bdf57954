-- The generated-style procedures of the data classes, one set per table:
--   X_SELECT(key)        the row with that key;
--   X_SEARCH(columns)    the rows matching every argument given (text by LIKE, the rest by =);
--                        a NULL argument is ignored, and so is 0 for an int the class cannot pass as NULL;
--   X_INSERT(columns)    adds a row; where the class reads the result, the new IDENTITY value;
--   X_UPDATE(@columns)   sets the other columns of the row with that key;
--   X_DELETE(key)        removes the row with that key.
-- Insert, update and delete report the rows they affected as rowcount.

CREATE FUNCTION ilibrary.barcodelen_select(id integer DEFAULT NULL)
RETURNS SETOF ilibrary.barcodelen LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.barcodelen
    WHERE id = $1
$$;

CREATE FUNCTION ilibrary.barcodelen_search(id integer DEFAULT NULL, length integer DEFAULT NULL)
RETURNS SETOF ilibrary.barcodelen LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.barcodelen
    WHERE ($1 IS NULL OR id = $1)
      AND ($2 IS NULL OR length = $2)
$$;

CREATE FUNCTION ilibrary.barcodelen_insert(id integer DEFAULT NULL, length integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO ilibrary.barcodelen (id, length) VALUES ($1, $2) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION ilibrary.barcodelen_update(id integer DEFAULT NULL, length integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE ilibrary.barcodelen SET length = $2
        WHERE id = $1 RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION ilibrary.barcodelen_delete(id integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM ilibrary.barcodelen WHERE id = $1 RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION ilibrary.biblio_select(bibid text DEFAULT NULL)
RETURNS SETOF ilibrary.biblio LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.biblio
    WHERE bibid = $1::citext
$$;

CREATE FUNCTION ilibrary.biblio_search(bibid text DEFAULT NULL, createdate timestamp DEFAULT NULL, lastchangedate timestamp DEFAULT NULL, lastchangeuserid text DEFAULT NULL, mediaid text DEFAULT NULL, collectid text DEFAULT NULL, callnmbr1 text DEFAULT NULL, callnmbr2 text DEFAULT NULL, callnmbr3 text DEFAULT NULL, author text DEFAULT NULL, title text DEFAULT NULL, titleremainder text DEFAULT NULL, resstmt text DEFAULT NULL, topic text DEFAULT NULL, opacflg boolean DEFAULT NULL)
RETURNS SETOF ilibrary.biblio LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.biblio
    WHERE ($1 IS NULL OR bibid LIKE $1::citext)
      AND ($2 IS NULL OR createdate = $2)
      AND ($3 IS NULL OR lastchangedate = $3)
      AND ($4 IS NULL OR lastchangeuserid LIKE $4::citext)
      AND ($5 IS NULL OR mediaid LIKE $5::citext)
      AND ($6 IS NULL OR collectid LIKE $6::citext)
      AND ($7 IS NULL OR callnmbr1 LIKE $7::citext)
      AND ($8 IS NULL OR callnmbr2 LIKE $8::citext)
      AND ($9 IS NULL OR callnmbr3 LIKE $9::citext)
      AND ($10 IS NULL OR author LIKE $10::citext)
      AND ($11 IS NULL OR title LIKE $11::citext)
      AND ($12 IS NULL OR title_remainder LIKE $12::citext)
      AND ($13 IS NULL OR res_stmt LIKE $13::citext)
      AND ($14 IS NULL OR topic LIKE $14::citext)
      AND ($15 IS NULL OR opac_flg = $15)
$$;

CREATE FUNCTION ilibrary.biblio_insert(bibid text DEFAULT NULL, createdate timestamp DEFAULT NULL, lastchangedate timestamp DEFAULT NULL, lastchangeuserid text DEFAULT NULL, mediaid text DEFAULT NULL, collectid text DEFAULT NULL, callnmbr1 text DEFAULT NULL, callnmbr2 text DEFAULT NULL, callnmbr3 text DEFAULT NULL, author text DEFAULT NULL, title text DEFAULT NULL, titleremainder text DEFAULT NULL, resstmt text DEFAULT NULL, topic text DEFAULT NULL, opacflg boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO ilibrary.biblio (bibid, createdate, lastchangedate, lastchangeuserid, mediaid, collectid, callnmbr1, callnmbr2, callnmbr3, author, title, title_remainder, res_stmt, topic, opac_flg) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9, $10, $11, $12, $13, $14, $15) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION ilibrary.biblio_update(bibid text DEFAULT NULL, createdate timestamp DEFAULT NULL, lastchangedate timestamp DEFAULT NULL, lastchangeuserid text DEFAULT NULL, mediaid text DEFAULT NULL, collectid text DEFAULT NULL, callnmbr1 text DEFAULT NULL, callnmbr2 text DEFAULT NULL, callnmbr3 text DEFAULT NULL, author text DEFAULT NULL, title text DEFAULT NULL, titleremainder text DEFAULT NULL, resstmt text DEFAULT NULL, topic text DEFAULT NULL, opacflg boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE ilibrary.biblio SET createdate = $2, lastchangedate = $3, lastchangeuserid = $4, mediaid = $5, collectid = $6, callnmbr1 = $7, callnmbr2 = $8, callnmbr3 = $9, author = $10, title = $11, title_remainder = $12, res_stmt = $13, topic = $14, opac_flg = $15
        WHERE bibid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION ilibrary.biblio_delete(bibid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM ilibrary.biblio WHERE bibid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION ilibrary.bibliocopy_select(barcodenm text DEFAULT NULL)
RETURNS SETOF ilibrary.bibliocopy LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.bibliocopy
    WHERE barcodenm = $1::citext
$$;

CREATE FUNCTION ilibrary.bibliocopy_search(barcodenm text DEFAULT NULL, bibid text DEFAULT NULL, copyid integer DEFAULT NULL, createdate timestamp DEFAULT NULL, copydesc text DEFAULT NULL, statuscode text DEFAULT NULL, statusbegindate timestamp DEFAULT NULL, duebackdate timestamp DEFAULT NULL, memberid text DEFAULT NULL, renewalcount integer DEFAULT NULL)
RETURNS SETOF ilibrary.bibliocopy LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.bibliocopy
    WHERE ($1 IS NULL OR barcodenm LIKE $1::citext)
      AND ($2 IS NULL OR bibid LIKE $2::citext)
      AND ($3 IS NULL OR copyid = $3)
      AND ($4 IS NULL OR createdate = $4)
      AND ($5 IS NULL OR copydesc LIKE $5::citext)
      AND ($6 IS NULL OR statuscode LIKE $6::citext)
      AND ($7 IS NULL OR statusbegindate = $7)
      AND ($8 IS NULL OR duebackdate = $8)
      AND ($9 IS NULL OR memberid LIKE $9::citext)
      AND ($10 IS NULL OR renewalcount = $10)
$$;

CREATE FUNCTION ilibrary.bibliocopy_insert(barcodenm text DEFAULT NULL, bibid text DEFAULT NULL, copyid integer DEFAULT NULL, createdate timestamp DEFAULT NULL, copydesc text DEFAULT NULL, statuscode text DEFAULT NULL, statusbegindate timestamp DEFAULT NULL, duebackdate timestamp DEFAULT NULL, memberid text DEFAULT NULL, renewalcount integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO ilibrary.bibliocopy (barcodenm, bibid, copyid, createdate, copydesc, statuscode, statusbegindate, duebackdate, memberid, renewalcount) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9, $10) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION ilibrary.bibliocopy_update(barcodenm text DEFAULT NULL, bibid text DEFAULT NULL, copyid integer DEFAULT NULL, createdate timestamp DEFAULT NULL, copydesc text DEFAULT NULL, statuscode text DEFAULT NULL, statusbegindate timestamp DEFAULT NULL, duebackdate timestamp DEFAULT NULL, memberid text DEFAULT NULL, renewalcount integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE ilibrary.bibliocopy SET bibid = $2, copyid = $3, createdate = $4, copydesc = $5, statuscode = $6, statusbegindate = $7, duebackdate = $8, memberid = $9, renewalcount = $10
        WHERE barcodenm = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION ilibrary.bibliocopy_delete(barcodenm text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM ilibrary.bibliocopy WHERE barcodenm = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION ilibrary.bibliofield_select(bibid text DEFAULT NULL, tag integer DEFAULT NULL, subfield text DEFAULT NULL)
RETURNS SETOF ilibrary.bibliofield LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.bibliofield
    WHERE bibid = $1::citext AND tag = $2 AND subfield = $3::citext
$$;

CREATE FUNCTION ilibrary.bibliofield_search(bibid text DEFAULT NULL, tag integer DEFAULT NULL, subfield text DEFAULT NULL, fieldid integer DEFAULT NULL, fielddata text DEFAULT NULL)
RETURNS SETOF ilibrary.bibliofield LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.bibliofield
    WHERE ($1 IS NULL OR bibid LIKE $1::citext)
      AND ($2 IS NULL OR tag = $2)
      AND ($3 IS NULL OR subfield LIKE $3::citext)
      AND ($4 IS NULL OR fieldid = $4)
      AND ($5 IS NULL OR fielddata LIKE $5::citext)
$$;

CREATE FUNCTION ilibrary.bibliofield_insert(bibid text DEFAULT NULL, tag integer DEFAULT NULL, subfield text DEFAULT NULL, fieldid integer DEFAULT NULL, fielddata text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO ilibrary.bibliofield (bibid, tag, subfield, fieldid, fielddata) VALUES ($1, $2, $3, $4, $5) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION ilibrary.bibliofield_update(bibid text DEFAULT NULL, tag integer DEFAULT NULL, subfield text DEFAULT NULL, fieldid integer DEFAULT NULL, fielddata text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE ilibrary.bibliofield SET fieldid = $4, fielddata = $5
        WHERE bibid = $1::citext AND tag = $2 AND subfield = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION ilibrary.bibliofield_delete(bibid text DEFAULT NULL, tag integer DEFAULT NULL, subfield text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM ilibrary.bibliofield WHERE bibid = $1::citext AND tag = $2 AND subfield = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION ilibrary.bibliohold_select(bibid text DEFAULT NULL, copyid integer DEFAULT NULL, holdid integer DEFAULT NULL)
RETURNS SETOF ilibrary.bibliohold LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.bibliohold
    WHERE bibid = $1::citext AND copyid = $2 AND holdid = $3
$$;

CREATE FUNCTION ilibrary.bibliohold_search(bibid text DEFAULT NULL, copyid integer DEFAULT NULL, holdid integer DEFAULT NULL, holdbegindate timestamp DEFAULT NULL, memberid text DEFAULT NULL)
RETURNS SETOF ilibrary.bibliohold LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.bibliohold
    WHERE ($1 IS NULL OR bibid LIKE $1::citext)
      AND ($2 IS NULL OR copyid = $2)
      AND ($3 IS NULL OR holdid = $3)
      AND ($4 IS NULL OR holdbegindate = $4)
      AND ($5 IS NULL OR memberid LIKE $5::citext)
$$;

CREATE FUNCTION ilibrary.bibliohold_insert(bibid text DEFAULT NULL, copyid integer DEFAULT NULL, holdid integer DEFAULT NULL, holdbegindate timestamp DEFAULT NULL, memberid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO ilibrary.bibliohold (bibid, copyid, holdid, holdbegindate, memberid) VALUES ($1, $2, $3, $4, $5) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION ilibrary.bibliohold_update(bibid text DEFAULT NULL, copyid integer DEFAULT NULL, holdid integer DEFAULT NULL, holdbegindate timestamp DEFAULT NULL, memberid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE ilibrary.bibliohold SET holdbegindate = $4, memberid = $5
        WHERE bibid = $1::citext AND copyid = $2 AND holdid = $3 RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION ilibrary.bibliohold_delete(bibid text DEFAULT NULL, copyid integer DEFAULT NULL, holdid integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM ilibrary.bibliohold WHERE bibid = $1::citext AND copyid = $2 AND holdid = $3 RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION ilibrary.bibliostatus_select(code text DEFAULT NULL)
RETURNS SETOF ilibrary.bibliostatus LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.bibliostatus
    WHERE code = $1::citext
$$;

CREATE FUNCTION ilibrary.bibliostatus_search(code text DEFAULT NULL, description text DEFAULT NULL, defaultflg boolean DEFAULT NULL)
RETURNS SETOF ilibrary.bibliostatus LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.bibliostatus
    WHERE ($1 IS NULL OR code LIKE $1::citext)
      AND ($2 IS NULL OR description LIKE $2::citext)
      AND ($3 IS NULL OR default_flg = $3)
$$;

CREATE FUNCTION ilibrary.bibliostatus_insert(code text DEFAULT NULL, description text DEFAULT NULL, defaultflg boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO ilibrary.bibliostatus (code, description, default_flg) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION ilibrary.bibliostatus_update(code text DEFAULT NULL, description text DEFAULT NULL, defaultflg boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE ilibrary.bibliostatus SET description = $2, default_flg = $3
        WHERE code = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION ilibrary.bibliostatus_delete(code text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM ilibrary.bibliostatus WHERE code = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION ilibrary.bibliostatushist_search(bibid text DEFAULT NULL, copyid integer DEFAULT NULL, statuscd text DEFAULT NULL, statusbegindate timestamp DEFAULT NULL, duebackdate timestamp DEFAULT NULL, memberid text DEFAULT NULL, renewalcount integer DEFAULT NULL)
RETURNS SETOF ilibrary.bibliostatus_hist LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.bibliostatus_hist
    WHERE ($1 IS NULL OR bibid LIKE $1::citext)
      AND ($2 IS NULL OR copyid = $2)
      AND ($3 IS NULL OR status_cd LIKE $3::citext)
      AND ($4 IS NULL OR statusbegindate = $4)
      AND ($5 IS NULL OR duebackdate = $5)
      AND ($6 IS NULL OR memberid LIKE $6::citext)
      AND ($7 IS NULL OR renewalcount = $7)
$$;

CREATE FUNCTION ilibrary.bibliostatushist_insert(bibid text DEFAULT NULL, copyid integer DEFAULT NULL, statuscd text DEFAULT NULL, statusbegindate timestamp DEFAULT NULL, duebackdate timestamp DEFAULT NULL, memberid text DEFAULT NULL, renewalcount integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO ilibrary.bibliostatus_hist (bibid, copyid, status_cd, statusbegindate, duebackdate, memberid, renewalcount) VALUES ($1, $2, $3, $4, $5, $6, $7) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION ilibrary.checkoutpriv_select(checkid text DEFAULT NULL, typeid text DEFAULT NULL)
RETURNS SETOF ilibrary.checkoutpriv LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.checkoutpriv
    WHERE checkid = $1::citext AND typeid = $2::citext
$$;

CREATE FUNCTION ilibrary.checkoutpriv_search(checkid text DEFAULT NULL, typeid text DEFAULT NULL, chklimit integer DEFAULT NULL, renlimit integer DEFAULT NULL)
RETURNS SETOF ilibrary.checkoutpriv LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.checkoutpriv
    WHERE ($1 IS NULL OR checkid LIKE $1::citext)
      AND ($2 IS NULL OR typeid LIKE $2::citext)
      AND ($3 IS NULL OR chklimit = $3)
      AND ($4 IS NULL OR renlimit = $4)
$$;

CREATE FUNCTION ilibrary.checkoutpriv_insert(checkid text DEFAULT NULL, typeid text DEFAULT NULL, chklimit integer DEFAULT NULL, renlimit integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO ilibrary.checkoutpriv (checkid, typeid, chklimit, renlimit) VALUES ($1, $2, $3, $4) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION ilibrary.checkoutpriv_update(checkid text DEFAULT NULL, typeid text DEFAULT NULL, chklimit integer DEFAULT NULL, renlimit integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE ilibrary.checkoutpriv SET chklimit = $3, renlimit = $4
        WHERE checkid = $1::citext AND typeid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION ilibrary.checkoutpriv_delete(checkid text DEFAULT NULL, typeid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM ilibrary.checkoutpriv WHERE checkid = $1::citext AND typeid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION ilibrary.collections_select(collectid text DEFAULT NULL)
RETURNS SETOF ilibrary.collections LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.collections
    WHERE collectid = $1::citext
$$;

CREATE FUNCTION ilibrary.collections_search(collectid text DEFAULT NULL, description text DEFAULT NULL, defaultflg boolean DEFAULT NULL, daysdue integer DEFAULT NULL, dayfine double precision DEFAULT NULL)
RETURNS SETOF ilibrary.collections LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.collections
    WHERE ($1 IS NULL OR collectid LIKE $1::citext)
      AND ($2 IS NULL OR description LIKE $2::citext)
      AND ($3 IS NULL OR default_flg = $3)
      AND ($4 IS NULL OR daysdue = $4)
      AND ($5 IS NULL OR dayfine = $5)
$$;

CREATE FUNCTION ilibrary.collections_insert(collectid text DEFAULT NULL, description text DEFAULT NULL, defaultflg boolean DEFAULT NULL, daysdue integer DEFAULT NULL, dayfine double precision DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO ilibrary.collections (collectid, description, default_flg, daysdue, dayfine) VALUES ($1, $2, $3, $4, $5) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION ilibrary.collections_update(collectid text DEFAULT NULL, description text DEFAULT NULL, defaultflg boolean DEFAULT NULL, daysdue integer DEFAULT NULL, dayfine double precision DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE ilibrary.collections SET description = $2, default_flg = $3, daysdue = $4, dayfine = $5
        WHERE collectid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION ilibrary.collections_delete(collectid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM ilibrary.collections WHERE collectid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION ilibrary.libraries_select(libraryid text DEFAULT NULL)
RETURNS SETOF ilibrary.libraries LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.libraries
    WHERE libraryid = $1::citext
$$;

CREATE FUNCTION ilibrary.libraries_search(libraryid text DEFAULT NULL, library text DEFAULT NULL, parentlibrary text DEFAULT NULL, location text DEFAULT NULL)
RETURNS SETOF ilibrary.libraries LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.libraries
    WHERE ($1 IS NULL OR libraryid LIKE $1::citext)
      AND ($2 IS NULL OR library LIKE $2::citext)
      AND ($3 IS NULL OR parentlibrary LIKE $3::citext)
      AND ($4 IS NULL OR location LIKE $4::citext)
$$;

CREATE FUNCTION ilibrary.libraries_insert(libraryid text DEFAULT NULL, library text DEFAULT NULL, parentlibrary text DEFAULT NULL, location text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO ilibrary.libraries (libraryid, library, parentlibrary, location) VALUES ($1, $2, $3, $4) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION ilibrary.libraries_update(libraryid text DEFAULT NULL, library text DEFAULT NULL, parentlibrary text DEFAULT NULL, location text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE ilibrary.libraries SET library = $2, parentlibrary = $3, location = $4
        WHERE libraryid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION ilibrary.libraries_delete(libraryid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM ilibrary.libraries WHERE libraryid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION ilibrary.librarysetup_select(libraryid text DEFAULT NULL)
RETURNS SETOF ilibrary.librarysetup LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.librarysetup
    WHERE libraryid = $1::citext
$$;

CREATE FUNCTION ilibrary.librarysetup_search(libraryid text DEFAULT NULL, libraryhours text DEFAULT NULL, phone text DEFAULT NULL, holdmaxdays integer DEFAULT NULL, blockwhendue boolean DEFAULT NULL, purgehistory integer DEFAULT NULL)
RETURNS SETOF ilibrary.librarysetup LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.librarysetup
    WHERE ($1 IS NULL OR libraryid LIKE $1::citext)
      AND ($2 IS NULL OR library_hours LIKE $2::citext)
      AND ($3 IS NULL OR phone LIKE $3::citext)
      AND ($4 IS NULL OR holdmax_days = $4)
      AND ($5 IS NULL OR blockwhendue = $5)
      AND ($6 IS NULL OR purgehistory = $6)
$$;

CREATE FUNCTION ilibrary.librarysetup_insert(libraryid text DEFAULT NULL, libraryhours text DEFAULT NULL, phone text DEFAULT NULL, holdmaxdays integer DEFAULT NULL, blockwhendue boolean DEFAULT NULL, purgehistory integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO ilibrary.librarysetup (libraryid, library_hours, phone, holdmax_days, blockwhendue, purgehistory) VALUES ($1, $2, $3, $4, $5, $6) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION ilibrary.librarysetup_update(libraryid text DEFAULT NULL, libraryhours text DEFAULT NULL, phone text DEFAULT NULL, holdmaxdays integer DEFAULT NULL, blockwhendue boolean DEFAULT NULL, purgehistory integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE ilibrary.librarysetup SET library_hours = $2, phone = $3, holdmax_days = $4, blockwhendue = $5, purgehistory = $6
        WHERE libraryid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION ilibrary.librarysetup_delete(libraryid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM ilibrary.librarysetup WHERE libraryid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION ilibrary.libusers_select(userid text DEFAULT NULL)
RETURNS SETOF ilibrary.libusers LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.libusers
    WHERE userid = $1::citext
$$;

CREATE FUNCTION ilibrary.libusers_search(userid text DEFAULT NULL, circauth boolean DEFAULT NULL, circmbrauth boolean DEFAULT NULL, catalogauth boolean DEFAULT NULL, adminauth boolean DEFAULT NULL, reportsauth boolean DEFAULT NULL)
RETURNS SETOF ilibrary.libusers LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.libusers
    WHERE ($1 IS NULL OR userid LIKE $1::citext)
      AND ($2 IS NULL OR circauth = $2)
      AND ($3 IS NULL OR circmbrauth = $3)
      AND ($4 IS NULL OR catalogauth = $4)
      AND ($5 IS NULL OR adminauth = $5)
      AND ($6 IS NULL OR reportsauth = $6)
$$;

CREATE FUNCTION ilibrary.libusers_insert(userid text DEFAULT NULL, circauth boolean DEFAULT NULL, circmbrauth boolean DEFAULT NULL, catalogauth boolean DEFAULT NULL, adminauth boolean DEFAULT NULL, reportsauth boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO ilibrary.libusers (userid, circauth, circmbrauth, catalogauth, adminauth, reportsauth) VALUES ($1, $2, $3, $4, $5, $6) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION ilibrary.libusers_update(userid text DEFAULT NULL, circauth boolean DEFAULT NULL, circmbrauth boolean DEFAULT NULL, catalogauth boolean DEFAULT NULL, adminauth boolean DEFAULT NULL, reportsauth boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE ilibrary.libusers SET circauth = $2, circmbrauth = $3, catalogauth = $4, adminauth = $5, reportsauth = $6
        WHERE userid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION ilibrary.libusers_delete(userid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM ilibrary.libusers WHERE userid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION ilibrary.marcsubtag_select(tag integer DEFAULT NULL, subfield text DEFAULT NULL)
RETURNS SETOF ilibrary.marcsubtag LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.marcsubtag
    WHERE tag = $1 AND subfield = $2::citext
$$;

CREATE FUNCTION ilibrary.marcsubtag_search(tag integer DEFAULT NULL, subfield text DEFAULT NULL, description text DEFAULT NULL, repeatflg boolean DEFAULT NULL)
RETURNS SETOF ilibrary.marcsubtag LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.marcsubtag
    WHERE ($1 IS NULL OR tag = $1)
      AND ($2 IS NULL OR subfield LIKE $2::citext)
      AND ($3 IS NULL OR description LIKE $3::citext)
      AND ($4 IS NULL OR repeat_flg = $4)
$$;

CREATE FUNCTION ilibrary.marcsubtag_insert(tag integer DEFAULT NULL, subfield text DEFAULT NULL, description text DEFAULT NULL, repeatflg boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO ilibrary.marcsubtag (tag, subfield, description, repeat_flg) VALUES ($1, $2, $3, $4) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION ilibrary.marcsubtag_update(tag integer DEFAULT NULL, subfield text DEFAULT NULL, description text DEFAULT NULL, repeatflg boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE ilibrary.marcsubtag SET description = $3, repeat_flg = $4
        WHERE tag = $1 AND subfield = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION ilibrary.marcsubtag_delete(tag integer DEFAULT NULL, subfield text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM ilibrary.marcsubtag WHERE tag = $1 AND subfield = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION ilibrary.marctag_select(tag integer DEFAULT NULL)
RETURNS SETOF ilibrary.marctag LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.marctag
    WHERE tag = $1
$$;

CREATE FUNCTION ilibrary.marctag_search(tag integer DEFAULT NULL, description text DEFAULT NULL, repeatflg boolean DEFAULT NULL)
RETURNS SETOF ilibrary.marctag LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.marctag
    WHERE ($1 IS NULL OR tag = $1)
      AND ($2 IS NULL OR description LIKE $2::citext)
      AND ($3 IS NULL OR repeat_flg = $3)
$$;

CREATE FUNCTION ilibrary.marctag_insert(tag integer DEFAULT NULL, description text DEFAULT NULL, repeatflg boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO ilibrary.marctag (tag, description, repeat_flg) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION ilibrary.marctag_update(tag integer DEFAULT NULL, description text DEFAULT NULL, repeatflg boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE ilibrary.marctag SET description = $2, repeat_flg = $3
        WHERE tag = $1 RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION ilibrary.marctag_delete(tag integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM ilibrary.marctag WHERE tag = $1 RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION ilibrary.mediatypes_select(mediaid text DEFAULT NULL)
RETURNS SETOF ilibrary.mediatypes LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.mediatypes
    WHERE mediaid = $1::citext
$$;

CREATE FUNCTION ilibrary.mediatypes_search(mediaid text DEFAULT NULL, description text DEFAULT NULL, defaultflg boolean DEFAULT NULL)
RETURNS SETOF ilibrary.mediatypes LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.mediatypes
    WHERE ($1 IS NULL OR mediaid LIKE $1::citext)
      AND ($2 IS NULL OR description LIKE $2::citext)
      AND ($3 IS NULL OR default_flg = $3)
$$;

CREATE FUNCTION ilibrary.mediatypes_insert(mediaid text DEFAULT NULL, description text DEFAULT NULL, defaultflg boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO ilibrary.mediatypes (mediaid, description, default_flg) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION ilibrary.mediatypes_update(mediaid text DEFAULT NULL, description text DEFAULT NULL, defaultflg boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE ilibrary.mediatypes SET description = $2, default_flg = $3
        WHERE mediaid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION ilibrary.mediatypes_delete(mediaid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM ilibrary.mediatypes WHERE mediaid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION ilibrary.members_select(memberid text DEFAULT NULL)
RETURNS SETOF ilibrary.members LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.members
    WHERE memberid = $1::citext
$$;

CREATE FUNCTION ilibrary.members_search(memberid text DEFAULT NULL, membertype text DEFAULT NULL, firstname text DEFAULT NULL, lastname text DEFAULT NULL, othername text DEFAULT NULL, email text DEFAULT NULL, mailaddress text DEFAULT NULL, phone text DEFAULT NULL, isapproved boolean DEFAULT NULL)
RETURNS SETOF ilibrary.members LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.members
    WHERE ($1 IS NULL OR memberid LIKE $1::citext)
      AND ($2 IS NULL OR membertype LIKE $2::citext)
      AND ($3 IS NULL OR firstname LIKE $3::citext)
      AND ($4 IS NULL OR lastname LIKE $4::citext)
      AND ($5 IS NULL OR othername LIKE $5::citext)
      AND ($6 IS NULL OR email LIKE $6::citext)
      AND ($7 IS NULL OR mailaddress LIKE $7::citext)
      AND ($8 IS NULL OR phone LIKE $8::citext)
      AND ($9 IS NULL OR isapproved = $9)
$$;

CREATE FUNCTION ilibrary.members_insert(memberid text DEFAULT NULL, membertype text DEFAULT NULL, firstname text DEFAULT NULL, lastname text DEFAULT NULL, othername text DEFAULT NULL, email text DEFAULT NULL, mailaddress text DEFAULT NULL, phone text DEFAULT NULL, isapproved boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO ilibrary.members (memberid, membertype, firstname, lastname, othername, email, mailaddress, phone, isapproved) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION ilibrary.members_update(memberid text DEFAULT NULL, membertype text DEFAULT NULL, firstname text DEFAULT NULL, lastname text DEFAULT NULL, othername text DEFAULT NULL, email text DEFAULT NULL, mailaddress text DEFAULT NULL, phone text DEFAULT NULL, isapproved boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE ilibrary.members SET membertype = $2, firstname = $3, lastname = $4, othername = $5, email = $6, mailaddress = $7, phone = $8, isapproved = $9
        WHERE memberid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION ilibrary.members_delete(memberid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM ilibrary.members WHERE memberid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION ilibrary.membertypes_select(typeid text DEFAULT NULL)
RETURNS SETOF ilibrary.membertypes LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.membertypes
    WHERE typeid = $1::citext
$$;

CREATE FUNCTION ilibrary.membertypes_search(typeid text DEFAULT NULL, description text DEFAULT NULL, maxfines integer DEFAULT NULL, defaultflg boolean DEFAULT NULL)
RETURNS SETOF ilibrary.membertypes LANGUAGE sql STABLE AS $$
    SELECT * FROM ilibrary.membertypes
    WHERE ($1 IS NULL OR typeid LIKE $1::citext)
      AND ($2 IS NULL OR description LIKE $2::citext)
      AND ($3 IS NULL OR maxfines = $3)
      AND ($4 IS NULL OR default_flg = $4)
$$;

CREATE FUNCTION ilibrary.membertypes_insert(typeid text DEFAULT NULL, description text DEFAULT NULL, maxfines integer DEFAULT NULL, defaultflg boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO ilibrary.membertypes (typeid, description, maxfines, default_flg) VALUES ($1, $2, $3, $4) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION ilibrary.membertypes_update(typeid text DEFAULT NULL, description text DEFAULT NULL, maxfines integer DEFAULT NULL, defaultflg boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE ilibrary.membertypes SET description = $2, maxfines = $3, default_flg = $4
        WHERE typeid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION ilibrary.membertypes_delete(typeid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM ilibrary.membertypes WHERE typeid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myaccount.academichistory_select(schoolid text DEFAULT NULL, personid text DEFAULT NULL)
RETURNS SETOF myaccount.academichistory LANGUAGE sql STABLE AS $$
    SELECT * FROM myaccount.academichistory
    WHERE schoolid = $1::citext AND personid = $2::citext
$$;

CREATE FUNCTION myaccount.academichistory_search(schoolid text DEFAULT NULL, personid text DEFAULT NULL, gpa double precision DEFAULT NULL, "timestamp" timestamp DEFAULT NULL)
RETURNS SETOF myaccount.academichistory LANGUAGE sql STABLE AS $$
    SELECT * FROM myaccount.academichistory
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR personid LIKE $2::citext)
      AND ($3 IS NULL OR gpa = $3)
      AND ($4 IS NULL OR "timestamp" = $4)
$$;

CREATE FUNCTION myaccount.academichistory_insert(schoolid text DEFAULT NULL, personid text DEFAULT NULL, gpa double precision DEFAULT NULL, "timestamp" timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myaccount.academichistory (schoolid, personid, gpa, "timestamp") VALUES ($1, $2, $3, $4) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myaccount.academichistory_update(schoolid text DEFAULT NULL, personid text DEFAULT NULL, gpa double precision DEFAULT NULL, "timestamp" timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myaccount.academichistory SET gpa = $3, "timestamp" = $4
        WHERE schoolid = $1::citext AND personid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myaccount.academichistory_delete(schoolid text DEFAULT NULL, personid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myaccount.academichistory WHERE schoolid = $1::citext AND personid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myaccount.academichistorytrail_search(trailid integer DEFAULT NULL, traildate timestamp DEFAULT NULL, schoolid text DEFAULT NULL, personid text DEFAULT NULL, gpa double precision DEFAULT NULL, "timestamp" timestamp DEFAULT NULL)
RETURNS SETOF myaccount.academichistorytrail LANGUAGE sql STABLE AS $$
    SELECT * FROM myaccount.academichistorytrail
    WHERE ($1 IS NULL OR trailid = $1)
      AND ($2 IS NULL OR traildate = $2)
      AND ($3 IS NULL OR schoolid LIKE $3::citext)
      AND ($4 IS NULL OR personid LIKE $4::citext)
      AND ($5 IS NULL OR gpa = $5)
      AND ($6 IS NULL OR "timestamp" = $6)
$$;

CREATE FUNCTION myaccount.academicobjectives_select(schoolid text DEFAULT NULL, personid text DEFAULT NULL, termid integer DEFAULT NULL, courseid text DEFAULT NULL, objectiveid text DEFAULT NULL)
RETURNS SETOF myaccount.academicobjectives LANGUAGE sql STABLE AS $$
    SELECT * FROM myaccount.academicobjectives
    WHERE schoolid = $1::citext AND personid = $2::citext AND termid = $3 AND courseid = $4::citext AND objectiveid = $5::citext
$$;

CREATE FUNCTION myaccount.academicobjectives_search(schoolid text DEFAULT NULL, personid text DEFAULT NULL, termid integer DEFAULT NULL, courseid text DEFAULT NULL, objectiveid text DEFAULT NULL, attainmentid text DEFAULT NULL, achievedto double precision DEFAULT NULL, "timestamp" timestamp DEFAULT NULL)
RETURNS SETOF myaccount.academicobjectives LANGUAGE sql STABLE AS $$
    SELECT * FROM myaccount.academicobjectives
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR personid LIKE $2::citext)
      AND ($3 IS NULL OR $3 = 0 OR termid = $3)
      AND ($4 IS NULL OR courseid LIKE $4::citext)
      AND ($5 IS NULL OR objectiveid LIKE $5::citext)
      AND ($6 IS NULL OR attainmentid LIKE $6::citext)
      AND ($7 IS NULL OR achievedto = $7)
      AND ($8 IS NULL OR "timestamp" = $8)
$$;

CREATE FUNCTION myaccount.academicobjectives_insert(schoolid text DEFAULT NULL, personid text DEFAULT NULL, termid integer DEFAULT NULL, courseid text DEFAULT NULL, objectiveid text DEFAULT NULL, attainmentid text DEFAULT NULL, achievedto double precision DEFAULT NULL, "timestamp" timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myaccount.academicobjectives (schoolid, personid, termid, courseid, objectiveid, attainmentid, achievedto, "timestamp") VALUES ($1, $2, $3, $4, $5, $6, $7, $8) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myaccount.academicobjectives_update(schoolid text DEFAULT NULL, personid text DEFAULT NULL, termid integer DEFAULT NULL, courseid text DEFAULT NULL, objectiveid text DEFAULT NULL, attainmentid text DEFAULT NULL, achievedto double precision DEFAULT NULL, "timestamp" timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myaccount.academicobjectives SET attainmentid = $6, achievedto = $7, "timestamp" = $8
        WHERE schoolid = $1::citext AND personid = $2::citext AND termid = $3 AND courseid = $4::citext AND objectiveid = $5::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myaccount.academicobjectives_delete(schoolid text DEFAULT NULL, personid text DEFAULT NULL, termid integer DEFAULT NULL, courseid text DEFAULT NULL, objectiveid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myaccount.academicobjectives WHERE schoolid = $1::citext AND personid = $2::citext AND termid = $3 AND courseid = $4::citext AND objectiveid = $5::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myaccount.academicobjectivestrail_search(trailid integer DEFAULT NULL, traildate timestamp DEFAULT NULL, schoolid text DEFAULT NULL, personid text DEFAULT NULL, termid integer DEFAULT NULL, courseid text DEFAULT NULL, objectiveid text DEFAULT NULL, attainmentid text DEFAULT NULL, achievedto double precision DEFAULT NULL, "timestamp" timestamp DEFAULT NULL)
RETURNS SETOF myaccount.academicobjectivestrail LANGUAGE sql STABLE AS $$
    SELECT * FROM myaccount.academicobjectivestrail
    WHERE ($1 IS NULL OR trailid = $1)
      AND ($2 IS NULL OR traildate = $2)
      AND ($3 IS NULL OR schoolid LIKE $3::citext)
      AND ($4 IS NULL OR personid LIKE $4::citext)
      AND ($5 IS NULL OR $5 = 0 OR termid = $5)
      AND ($6 IS NULL OR courseid LIKE $6::citext)
      AND ($7 IS NULL OR objectiveid LIKE $7::citext)
      AND ($8 IS NULL OR attainmentid LIKE $8::citext)
      AND ($9 IS NULL OR achievedto = $9)
      AND ($10 IS NULL OR "timestamp" = $10)
$$;

CREATE FUNCTION myfinance.additionalstudentfees_select(addfeesid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF myfinance.additionalstudentfees LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.additionalstudentfees
    WHERE addfeesid = $1::citext AND studentid = $2::citext AND schoolid = $3::citext AND termid = $4::citext
$$;

CREATE FUNCTION myfinance.additionalstudentfees_search(addfeesid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, itemname text DEFAULT NULL, credit boolean DEFAULT NULL)
RETURNS SETOF myfinance.additionalstudentfees LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.additionalstudentfees
    WHERE ($1 IS NULL OR addfeesid LIKE $1::citext)
      AND ($2 IS NULL OR studentid LIKE $2::citext)
      AND ($3 IS NULL OR schoolid LIKE $3::citext)
      AND ($4 IS NULL OR termid LIKE $4::citext)
      AND ($5 IS NULL OR amount = $5)
      AND ($6 IS NULL OR itemname LIKE $6::citext)
      AND ($7 IS NULL OR credit = $7)
$$;

CREATE FUNCTION myfinance.additionalstudentfees_insert(addfeesid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, itemname text DEFAULT NULL, credit boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.additionalstudentfees (addfeesid, studentid, schoolid, termid, amount, itemname, credit) VALUES ($1, $2, $3, $4, $5, $6, $7) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.additionalstudentfees_update(addfeesid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, itemname text DEFAULT NULL, credit boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.additionalstudentfees SET amount = $5, itemname = $6, credit = $7
        WHERE addfeesid = $1::citext AND studentid = $2::citext AND schoolid = $3::citext AND termid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.additionalstudentfees_delete(addfeesid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.additionalstudentfees WHERE addfeesid = $1::citext AND studentid = $2::citext AND schoolid = $3::citext AND termid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.balanceforward_select(studentid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF myfinance.balanceforward LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.balanceforward
    WHERE studentid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION myfinance.balanceforward_search(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, amount double precision DEFAULT NULL, credit boolean DEFAULT NULL, classid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF myfinance.balanceforward LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.balanceforward
    WHERE ($1 IS NULL OR studentid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR amount = $3)
      AND ($4 IS NULL OR credit = $4)
      AND ($5 IS NULL OR classid LIKE $5::citext)
      AND ($6 IS NULL OR termid LIKE $6::citext)
$$;

CREATE FUNCTION myfinance.balanceforward_insert(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, amount double precision DEFAULT NULL, credit boolean DEFAULT NULL, classid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.balanceforward (studentid, schoolid, amount, credit, classid, termid) VALUES ($1, $2, $3, $4, $5, $6) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.balanceforward_update(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, amount double precision DEFAULT NULL, credit boolean DEFAULT NULL, classid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.balanceforward SET amount = $3, credit = $4, classid = $5, termid = $6
        WHERE studentid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.balanceforward_delete(studentid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.balanceforward WHERE studentid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.banks_select(bankid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF myfinance.banks LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.banks
    WHERE bankid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION myfinance.banks_search(bankid text DEFAULT NULL, schoolid text DEFAULT NULL, bankname text DEFAULT NULL, address text DEFAULT NULL, tel text DEFAULT NULL)
RETURNS SETOF myfinance.banks LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.banks
    WHERE ($1 IS NULL OR bankid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR bankname LIKE $3::citext)
      AND ($4 IS NULL OR address LIKE $4::citext)
      AND ($5 IS NULL OR tel LIKE $5::citext)
$$;

CREATE FUNCTION myfinance.banks_insert(bankid text DEFAULT NULL, schoolid text DEFAULT NULL, bankname text DEFAULT NULL, address text DEFAULT NULL, tel text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.banks (bankid, schoolid, bankname, address, tel) VALUES ($1, $2, $3, $4, $5) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.banks_update(bankid text DEFAULT NULL, schoolid text DEFAULT NULL, bankname text DEFAULT NULL, address text DEFAULT NULL, tel text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.banks SET bankname = $3, address = $4, tel = $5
        WHERE bankid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.banks_delete(bankid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.banks WHERE bankid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.billinfo_select(schoolid text DEFAULT NULL)
RETURNS SETOF myfinance.billinfo LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.billinfo
    WHERE schoolid = $1::citext
$$;

CREATE FUNCTION myfinance.billinfo_search(schoolid text DEFAULT NULL, info text DEFAULT NULL)
RETURNS SETOF myfinance.billinfo LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.billinfo
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR info LIKE $2::citext)
$$;

CREATE FUNCTION myfinance.billinfo_insert(schoolid text DEFAULT NULL, info text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.billinfo (schoolid, info) VALUES ($1, $2) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.billinfo_update(schoolid text DEFAULT NULL, info text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.billinfo SET info = $2
        WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.billinfo_delete(schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.billinfo WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.expenses_select(expenseid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF myfinance.expenses LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.expenses
    WHERE expenseid = $1::citext AND schoolid = $2::citext AND termid = $3::citext
$$;

CREATE FUNCTION myfinance.expenses_search(expenseid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, expensetypeid text DEFAULT NULL, descr text DEFAULT NULL, invoiceno text DEFAULT NULL, cashierid text DEFAULT NULL, expensedate timestamp DEFAULT NULL)
RETURNS SETOF myfinance.expenses LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.expenses
    WHERE ($1 IS NULL OR expenseid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR termid LIKE $3::citext)
      AND ($4 IS NULL OR amount = $4)
      AND ($5 IS NULL OR expensetypeid LIKE $5::citext)
      AND ($6 IS NULL OR descr LIKE $6::citext)
      AND ($7 IS NULL OR invoiceno LIKE $7::citext)
      AND ($8 IS NULL OR cashierid LIKE $8::citext)
      AND ($9 IS NULL OR expensedate = $9)
$$;

CREATE FUNCTION myfinance.expenses_insert(expenseid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, expensetypeid text DEFAULT NULL, descr text DEFAULT NULL, invoiceno text DEFAULT NULL, cashierid text DEFAULT NULL, expensedate timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.expenses (expenseid, schoolid, termid, amount, expensetypeid, descr, invoiceno, cashierid, expensedate) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.expenses_update(expenseid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, expensetypeid text DEFAULT NULL, descr text DEFAULT NULL, invoiceno text DEFAULT NULL, cashierid text DEFAULT NULL, expensedate timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.expenses SET amount = $4, expensetypeid = $5, descr = $6, invoiceno = $7, cashierid = $8, expensedate = $9
        WHERE expenseid = $1::citext AND schoolid = $2::citext AND termid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.expenses_delete(expenseid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.expenses WHERE expenseid = $1::citext AND schoolid = $2::citext AND termid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.expensetypes_select(expensetypeid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF myfinance.expensetypes LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.expensetypes
    WHERE expensetypeid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION myfinance.expensetypes_search(expensetypeid text DEFAULT NULL, schoolid text DEFAULT NULL, expensetype text DEFAULT NULL)
RETURNS SETOF myfinance.expensetypes LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.expensetypes
    WHERE ($1 IS NULL OR expensetypeid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR expensetype LIKE $3::citext)
$$;

CREATE FUNCTION myfinance.expensetypes_insert(expensetypeid text DEFAULT NULL, schoolid text DEFAULT NULL, expensetype text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.expensetypes (expensetypeid, schoolid, expensetype) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.expensetypes_update(expensetypeid text DEFAULT NULL, schoolid text DEFAULT NULL, expensetype text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.expensetypes SET expensetype = $3
        WHERE expensetypeid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.expensetypes_delete(expensetypeid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.expensetypes WHERE expensetypeid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.feesexpensematch_select(schoolid text DEFAULT NULL, expensetype text DEFAULT NULL)
RETURNS SETOF myfinance.feesexpensematch LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.feesexpensematch
    WHERE schoolid = $1::citext AND expensetype = $2::citext
$$;

CREATE FUNCTION myfinance.feesexpensematch_search(schoolid text DEFAULT NULL, expensetype text DEFAULT NULL, feesitem text DEFAULT NULL)
RETURNS SETOF myfinance.feesexpensematch LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.feesexpensematch
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR expensetype LIKE $2::citext)
      AND ($3 IS NULL OR feesitem LIKE $3::citext)
$$;

CREATE FUNCTION myfinance.feesexpensematch_insert(schoolid text DEFAULT NULL, expensetype text DEFAULT NULL, feesitem text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.feesexpensematch (schoolid, expensetype, feesitem) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.feesexpensematch_update(schoolid text DEFAULT NULL, expensetype text DEFAULT NULL, feesitem text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.feesexpensematch SET feesitem = $3
        WHERE schoolid = $1::citext AND expensetype = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.feesexpensematch_delete(schoolid text DEFAULT NULL, expensetype text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.feesexpensematch WHERE schoolid = $1::citext AND expensetype = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.feespayment_select(paymentid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF myfinance.feespayment LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.feespayment
    WHERE paymentid = $1::citext AND studentid = $2::citext AND schoolid = $3::citext AND termid = $4::citext
$$;

CREATE FUNCTION myfinance.feespayment_search(paymentid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, payee text DEFAULT NULL, paymentas text DEFAULT NULL, paymenttype text DEFAULT NULL, credit boolean DEFAULT NULL, paymentdate timestamp DEFAULT NULL, receiptno text DEFAULT NULL, cashierid text DEFAULT NULL, balance double precision DEFAULT NULL, bankid text DEFAULT NULL, paymentvoucher text DEFAULT NULL)
RETURNS SETOF myfinance.feespayment LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.feespayment
    WHERE ($1 IS NULL OR paymentid LIKE $1::citext)
      AND ($2 IS NULL OR studentid LIKE $2::citext)
      AND ($3 IS NULL OR schoolid LIKE $3::citext)
      AND ($4 IS NULL OR termid LIKE $4::citext)
      AND ($5 IS NULL OR amount = $5)
      AND ($6 IS NULL OR payee LIKE $6::citext)
      AND ($7 IS NULL OR paymentas LIKE $7::citext)
      AND ($8 IS NULL OR paymenttype LIKE $8::citext)
      AND ($9 IS NULL OR credit = $9)
      AND ($10 IS NULL OR paymentdate = $10)
      AND ($11 IS NULL OR receiptno LIKE $11::citext)
      AND ($12 IS NULL OR cashierid LIKE $12::citext)
      AND ($13 IS NULL OR balance = $13)
      AND ($14 IS NULL OR bankid LIKE $14::citext)
      AND ($15 IS NULL OR paymentvoucher LIKE $15::citext)
$$;

CREATE FUNCTION myfinance.feespayment_insert(paymentid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, payee text DEFAULT NULL, paymentas text DEFAULT NULL, paymenttype text DEFAULT NULL, credit boolean DEFAULT NULL, paymentdate timestamp DEFAULT NULL, receiptno text DEFAULT NULL, cashierid text DEFAULT NULL, balance double precision DEFAULT NULL, bankid text DEFAULT NULL, paymentvoucher text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.feespayment (paymentid, studentid, schoolid, termid, amount, payee, paymentas, paymenttype, credit, paymentdate, receiptno, cashierid, balance, bankid, paymentvoucher) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9, $10, $11, $12, $13, $14, $15) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.feespayment_update(paymentid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, payee text DEFAULT NULL, paymentas text DEFAULT NULL, paymenttype text DEFAULT NULL, credit boolean DEFAULT NULL, paymentdate timestamp DEFAULT NULL, receiptno text DEFAULT NULL, cashierid text DEFAULT NULL, balance double precision DEFAULT NULL, bankid text DEFAULT NULL, paymentvoucher text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.feespayment SET amount = $5, payee = $6, paymentas = $7, paymenttype = $8, credit = $9, paymentdate = $10, receiptno = $11, cashierid = $12, balance = $13, bankid = $14, paymentvoucher = $15
        WHERE paymentid = $1::citext AND studentid = $2::citext AND schoolid = $3::citext AND termid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.feespayment_delete(paymentid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.feespayment WHERE paymentid = $1::citext AND studentid = $2::citext AND schoolid = $3::citext AND termid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.feespaymentcorrection_select(id text DEFAULT NULL)
RETURNS SETOF myfinance.feespaymentcorrection LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.feespaymentcorrection
    WHERE id = $1::citext
$$;

CREATE FUNCTION myfinance.feespaymentcorrection_search(id text DEFAULT NULL, correctedby text DEFAULT NULL, paymentid text DEFAULT NULL, oldamount double precision DEFAULT NULL, oldpaymentdate timestamp DEFAULT NULL, receiptno text DEFAULT NULL, newamount double precision DEFAULT NULL, changedate timestamp DEFAULT NULL)
RETURNS SETOF myfinance.feespaymentcorrection LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.feespaymentcorrection
    WHERE ($1 IS NULL OR id LIKE $1::citext)
      AND ($2 IS NULL OR correctedby LIKE $2::citext)
      AND ($3 IS NULL OR paymentid LIKE $3::citext)
      AND ($4 IS NULL OR oldamount = $4)
      AND ($5 IS NULL OR oldpaymentdate = $5)
      AND ($6 IS NULL OR receiptno LIKE $6::citext)
      AND ($7 IS NULL OR newamount = $7)
      AND ($8 IS NULL OR changedate = $8)
$$;

CREATE FUNCTION myfinance.feespaymentcorrection_insert(id text DEFAULT NULL, correctedby text DEFAULT NULL, paymentid text DEFAULT NULL, oldamount double precision DEFAULT NULL, oldpaymentdate timestamp DEFAULT NULL, receiptno text DEFAULT NULL, newamount double precision DEFAULT NULL, changedate timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.feespaymentcorrection (id, correctedby, paymentid, oldamount, oldpaymentdate, receiptno, newamount, changedate) VALUES ($1, $2, $3, $4, $5, $6, $7, $8) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.feespaymentcorrection_update(id text DEFAULT NULL, correctedby text DEFAULT NULL, paymentid text DEFAULT NULL, oldamount double precision DEFAULT NULL, oldpaymentdate timestamp DEFAULT NULL, receiptno text DEFAULT NULL, newamount double precision DEFAULT NULL, changedate timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.feespaymentcorrection SET correctedby = $2, paymentid = $3, oldamount = $4, oldpaymentdate = $5, receiptno = $6, newamount = $7, changedate = $8
        WHERE id = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.feespaymentcorrection_delete(id text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.feespaymentcorrection WHERE id = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.finsignatures_select(schoolid text DEFAULT NULL)
RETURNS SETOF myfinance.finsignatures LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.finsignatures
    WHERE schoolid = $1::citext
$$;

CREATE FUNCTION myfinance.finsignatures_search(schoolid text DEFAULT NULL, title text DEFAULT NULL, signature bytea DEFAULT NULL, contenttype text DEFAULT NULL, descr text DEFAULT NULL, onbill boolean DEFAULT NULL)
RETURNS SETOF myfinance.finsignatures LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.finsignatures
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR title LIKE $2::citext)
      AND ($3 IS NULL OR signature = $3)
      AND ($4 IS NULL OR contenttype LIKE $4::citext)
      AND ($5 IS NULL OR descr LIKE $5::citext)
      AND ($6 IS NULL OR onbill = $6)
$$;

CREATE FUNCTION myfinance.finsignatures_insert(schoolid text DEFAULT NULL, title text DEFAULT NULL, signature bytea DEFAULT NULL, contenttype text DEFAULT NULL, descr text DEFAULT NULL, onbill boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.finsignatures (schoolid, title, signature, contenttype, descr, onbill) VALUES ($1, $2, $3, $4, $5, $6) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.finsignatures_update(schoolid text DEFAULT NULL, title text DEFAULT NULL, signature bytea DEFAULT NULL, contenttype text DEFAULT NULL, descr text DEFAULT NULL, onbill boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.finsignatures SET title = $2, signature = $3, contenttype = $4, descr = $5, onbill = $6
        WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.finsignatures_delete(schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.finsignatures WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.fundaudit_select(auditid text DEFAULT NULL)
RETURNS SETOF myfinance.fundaudit LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.fundaudit
    WHERE auditid = $1::citext
$$;

CREATE FUNCTION myfinance.fundaudit_search(auditid text DEFAULT NULL, effectedby text DEFAULT NULL, audittype text DEFAULT NULL, paymentid text DEFAULT NULL, oldamount double precision DEFAULT NULL, oldrecorddate timestamp DEFAULT NULL, receiptno text DEFAULT NULL, newamount double precision DEFAULT NULL, changedate timestamp DEFAULT NULL, comments text DEFAULT NULL)
RETURNS SETOF myfinance.fundaudit LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.fundaudit
    WHERE ($1 IS NULL OR auditid LIKE $1::citext)
      AND ($2 IS NULL OR effectedby LIKE $2::citext)
      AND ($3 IS NULL OR audittype LIKE $3::citext)
      AND ($4 IS NULL OR paymentid LIKE $4::citext)
      AND ($5 IS NULL OR oldamount = $5)
      AND ($6 IS NULL OR oldrecorddate = $6)
      AND ($7 IS NULL OR receiptno LIKE $7::citext)
      AND ($8 IS NULL OR newamount = $8)
      AND ($9 IS NULL OR changedate = $9)
      AND ($10 IS NULL OR comments LIKE $10::citext)
$$;

CREATE FUNCTION myfinance.fundaudit_insert(auditid text DEFAULT NULL, effectedby text DEFAULT NULL, audittype text DEFAULT NULL, paymentid text DEFAULT NULL, oldamount double precision DEFAULT NULL, oldrecorddate timestamp DEFAULT NULL, receiptno text DEFAULT NULL, newamount double precision DEFAULT NULL, changedate timestamp DEFAULT NULL, comments text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.fundaudit (auditid, effectedby, audittype, paymentid, oldamount, oldrecorddate, receiptno, newamount, changedate, comments) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9, $10) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.fundaudit_update(auditid text DEFAULT NULL, effectedby text DEFAULT NULL, audittype text DEFAULT NULL, paymentid text DEFAULT NULL, oldamount double precision DEFAULT NULL, oldrecorddate timestamp DEFAULT NULL, receiptno text DEFAULT NULL, newamount double precision DEFAULT NULL, changedate timestamp DEFAULT NULL, comments text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.fundaudit SET effectedby = $2, audittype = $3, paymentid = $4, oldamount = $5, oldrecorddate = $6, receiptno = $7, newamount = $8, changedate = $9, comments = $10
        WHERE auditid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.fundaudit_delete(auditid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.fundaudit WHERE auditid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.fundbalforward_select(studentid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF myfinance.fundbalforward LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.fundbalforward
    WHERE studentid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION myfinance.fundbalforward_search(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, amount double precision DEFAULT NULL, credit boolean DEFAULT NULL, classid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF myfinance.fundbalforward LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.fundbalforward
    WHERE ($1 IS NULL OR studentid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR amount = $3)
      AND ($4 IS NULL OR credit = $4)
      AND ($5 IS NULL OR classid LIKE $5::citext)
      AND ($6 IS NULL OR termid LIKE $6::citext)
$$;

CREATE FUNCTION myfinance.fundbalforward_insert(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, amount double precision DEFAULT NULL, credit boolean DEFAULT NULL, classid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.fundbalforward (studentid, schoolid, amount, credit, classid, termid) VALUES ($1, $2, $3, $4, $5, $6) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.fundbalforward_update(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, amount double precision DEFAULT NULL, credit boolean DEFAULT NULL, classid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.fundbalforward SET amount = $3, credit = $4, classid = $5, termid = $6
        WHERE studentid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.fundbalforward_delete(studentid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.fundbalforward WHERE studentid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.fundbillinfo_select(schoolid text DEFAULT NULL)
RETURNS SETOF myfinance.fundbillinfo LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.fundbillinfo
    WHERE schoolid = $1::citext
$$;

CREATE FUNCTION myfinance.fundbillinfo_search(schoolid text DEFAULT NULL, info text DEFAULT NULL)
RETURNS SETOF myfinance.fundbillinfo LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.fundbillinfo
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR info LIKE $2::citext)
$$;

CREATE FUNCTION myfinance.fundbillinfo_insert(schoolid text DEFAULT NULL, info text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.fundbillinfo (schoolid, info) VALUES ($1, $2) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.fundbillinfo_update(schoolid text DEFAULT NULL, info text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.fundbillinfo SET info = $2
        WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.fundbillinfo_delete(schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.fundbillinfo WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.fundexpenses_select(expenseid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF myfinance.fundexpenses LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.fundexpenses
    WHERE expenseid = $1::citext AND schoolid = $2::citext AND termid = $3::citext
$$;

CREATE FUNCTION myfinance.fundexpenses_search(expenseid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, expensetypeid text DEFAULT NULL, descr text DEFAULT NULL, invoiceno text DEFAULT NULL, cashierid text DEFAULT NULL, expensedate timestamp DEFAULT NULL)
RETURNS SETOF myfinance.fundexpenses LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.fundexpenses
    WHERE ($1 IS NULL OR expenseid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR termid LIKE $3::citext)
      AND ($4 IS NULL OR amount = $4)
      AND ($5 IS NULL OR expensetypeid LIKE $5::citext)
      AND ($6 IS NULL OR descr LIKE $6::citext)
      AND ($7 IS NULL OR invoiceno LIKE $7::citext)
      AND ($8 IS NULL OR cashierid LIKE $8::citext)
      AND ($9 IS NULL OR expensedate = $9)
$$;

CREATE FUNCTION myfinance.fundexpenses_insert(expenseid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, expensetypeid text DEFAULT NULL, descr text DEFAULT NULL, invoiceno text DEFAULT NULL, cashierid text DEFAULT NULL, expensedate timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.fundexpenses (expenseid, schoolid, termid, amount, expensetypeid, descr, invoiceno, cashierid, expensedate) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.fundexpenses_update(expenseid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, expensetypeid text DEFAULT NULL, descr text DEFAULT NULL, invoiceno text DEFAULT NULL, cashierid text DEFAULT NULL, expensedate timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.fundexpenses SET amount = $4, expensetypeid = $5, descr = $6, invoiceno = $7, cashierid = $8, expensedate = $9
        WHERE expenseid = $1::citext AND schoolid = $2::citext AND termid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.fundexpenses_delete(expenseid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.fundexpenses WHERE expenseid = $1::citext AND schoolid = $2::citext AND termid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.fundexptypes_select(expensetypeid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF myfinance.fundexptypes LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.fundexptypes
    WHERE expensetypeid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION myfinance.fundexptypes_search(expensetypeid text DEFAULT NULL, schoolid text DEFAULT NULL, expensetype text DEFAULT NULL)
RETURNS SETOF myfinance.fundexptypes LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.fundexptypes
    WHERE ($1 IS NULL OR expensetypeid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR expensetype LIKE $3::citext)
$$;

CREATE FUNCTION myfinance.fundexptypes_insert(expensetypeid text DEFAULT NULL, schoolid text DEFAULT NULL, expensetype text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.fundexptypes (expensetypeid, schoolid, expensetype) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.fundexptypes_update(expensetypeid text DEFAULT NULL, schoolid text DEFAULT NULL, expensetype text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.fundexptypes SET expensetype = $3
        WHERE expensetypeid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.fundexptypes_delete(expensetypeid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.fundexptypes WHERE expensetypeid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.fundincomepay_select(paymentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF myfinance.fundincomepay LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.fundincomepay
    WHERE paymentid = $1::citext AND schoolid = $2::citext AND termid = $3::citext
$$;

CREATE FUNCTION myfinance.fundincomepay_search(paymentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, paymenttypeid text DEFAULT NULL, descr text DEFAULT NULL, receiptno text DEFAULT NULL, cashierid text DEFAULT NULL, paymentdate timestamp DEFAULT NULL)
RETURNS SETOF myfinance.fundincomepay LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.fundincomepay
    WHERE ($1 IS NULL OR paymentid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR termid LIKE $3::citext)
      AND ($4 IS NULL OR amount = $4)
      AND ($5 IS NULL OR paymenttypeid LIKE $5::citext)
      AND ($6 IS NULL OR descr LIKE $6::citext)
      AND ($7 IS NULL OR receiptno LIKE $7::citext)
      AND ($8 IS NULL OR cashierid LIKE $8::citext)
      AND ($9 IS NULL OR paymentdate = $9)
$$;

CREATE FUNCTION myfinance.fundincomepay_insert(paymentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, paymenttypeid text DEFAULT NULL, descr text DEFAULT NULL, receiptno text DEFAULT NULL, cashierid text DEFAULT NULL, paymentdate timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.fundincomepay (paymentid, schoolid, termid, amount, paymenttypeid, descr, receiptno, cashierid, paymentdate) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.fundincomepay_update(paymentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, paymenttypeid text DEFAULT NULL, descr text DEFAULT NULL, receiptno text DEFAULT NULL, cashierid text DEFAULT NULL, paymentdate timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.fundincomepay SET amount = $4, paymenttypeid = $5, descr = $6, receiptno = $7, cashierid = $8, paymentdate = $9
        WHERE paymentid = $1::citext AND schoolid = $2::citext AND termid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.fundincomepay_delete(paymentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.fundincomepay WHERE paymentid = $1::citext AND schoolid = $2::citext AND termid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.fundpayment_select(paymentid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF myfinance.fundpayment LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.fundpayment
    WHERE paymentid = $1::citext AND studentid = $2::citext AND schoolid = $3::citext AND termid = $4::citext
$$;

CREATE FUNCTION myfinance.fundpayment_search(paymentid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, payee text DEFAULT NULL, paymentas text DEFAULT NULL, paymenttype text DEFAULT NULL, paymentdate timestamp DEFAULT NULL, receiptno text DEFAULT NULL, cashierid text DEFAULT NULL, balance double precision DEFAULT NULL, bankid text DEFAULT NULL, paymentvoucher text DEFAULT NULL)
RETURNS SETOF myfinance.fundpayment LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.fundpayment
    WHERE ($1 IS NULL OR paymentid LIKE $1::citext)
      AND ($2 IS NULL OR studentid LIKE $2::citext)
      AND ($3 IS NULL OR schoolid LIKE $3::citext)
      AND ($4 IS NULL OR termid LIKE $4::citext)
      AND ($5 IS NULL OR amount = $5)
      AND ($6 IS NULL OR payee LIKE $6::citext)
      AND ($7 IS NULL OR paymentas LIKE $7::citext)
      AND ($8 IS NULL OR paymenttype LIKE $8::citext)
      AND ($9 IS NULL OR paymentdate = $9)
      AND ($10 IS NULL OR receiptno LIKE $10::citext)
      AND ($11 IS NULL OR cashierid LIKE $11::citext)
      AND ($12 IS NULL OR balance = $12)
      AND ($13 IS NULL OR bankid LIKE $13::citext)
      AND ($14 IS NULL OR paymentvoucher LIKE $14::citext)
$$;

CREATE FUNCTION myfinance.fundpayment_insert(paymentid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, payee text DEFAULT NULL, paymentas text DEFAULT NULL, paymenttype text DEFAULT NULL, paymentdate timestamp DEFAULT NULL, receiptno text DEFAULT NULL, cashierid text DEFAULT NULL, balance double precision DEFAULT NULL, bankid text DEFAULT NULL, paymentvoucher text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.fundpayment (paymentid, studentid, schoolid, termid, amount, payee, paymentas, paymenttype, paymentdate, receiptno, cashierid, balance, bankid, paymentvoucher) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9, $10, $11, $12, $13, $14) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.fundpayment_update(paymentid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, payee text DEFAULT NULL, paymentas text DEFAULT NULL, paymenttype text DEFAULT NULL, paymentdate timestamp DEFAULT NULL, receiptno text DEFAULT NULL, cashierid text DEFAULT NULL, balance double precision DEFAULT NULL, bankid text DEFAULT NULL, paymentvoucher text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.fundpayment SET amount = $5, payee = $6, paymentas = $7, paymenttype = $8, paymentdate = $9, receiptno = $10, cashierid = $11, balance = $12, bankid = $13, paymentvoucher = $14
        WHERE paymentid = $1::citext AND studentid = $2::citext AND schoolid = $3::citext AND termid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.fundpayment_delete(paymentid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.fundpayment WHERE paymentid = $1::citext AND studentid = $2::citext AND schoolid = $3::citext AND termid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.fundsign_select(schoolid text DEFAULT NULL)
RETURNS SETOF myfinance.fundsign LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.fundsign
    WHERE schoolid = $1::citext
$$;

CREATE FUNCTION myfinance.fundsign_search(schoolid text DEFAULT NULL, title text DEFAULT NULL, signature bytea DEFAULT NULL, contenttype text DEFAULT NULL, descr text DEFAULT NULL, onbill boolean DEFAULT NULL)
RETURNS SETOF myfinance.fundsign LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.fundsign
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR title LIKE $2::citext)
      AND ($3 IS NULL OR signature = $3)
      AND ($4 IS NULL OR contenttype LIKE $4::citext)
      AND ($5 IS NULL OR descr LIKE $5::citext)
      AND ($6 IS NULL OR onbill = $6)
$$;

CREATE FUNCTION myfinance.fundsign_insert(schoolid text DEFAULT NULL, title text DEFAULT NULL, signature bytea DEFAULT NULL, contenttype text DEFAULT NULL, descr text DEFAULT NULL, onbill boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.fundsign (schoolid, title, signature, contenttype, descr, onbill) VALUES ($1, $2, $3, $4, $5, $6) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.fundsign_update(schoolid text DEFAULT NULL, title text DEFAULT NULL, signature bytea DEFAULT NULL, contenttype text DEFAULT NULL, descr text DEFAULT NULL, onbill boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.fundsign SET title = $2, signature = $3, contenttype = $4, descr = $5, onbill = $6
        WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.fundsign_delete(schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.fundsign WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.itemizedbalanceforward_select(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, feesitemid text DEFAULT NULL)
RETURNS SETOF myfinance.itemizedbalanceforward LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.itemizedbalanceforward
    WHERE studentid = $1::citext AND schoolid = $2::citext AND feesitemid = $3::citext
$$;

CREATE FUNCTION myfinance.itemizedbalanceforward_search(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, feesitemid text DEFAULT NULL, itemdesc text DEFAULT NULL, amount double precision DEFAULT NULL)
RETURNS SETOF myfinance.itemizedbalanceforward LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.itemizedbalanceforward
    WHERE ($1 IS NULL OR studentid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR feesitemid LIKE $3::citext)
      AND ($4 IS NULL OR itemdesc LIKE $4::citext)
      AND ($5 IS NULL OR amount = $5)
$$;

CREATE FUNCTION myfinance.itemizedbalanceforward_insert(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, feesitemid text DEFAULT NULL, itemdesc text DEFAULT NULL, amount double precision DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.itemizedbalanceforward (studentid, schoolid, feesitemid, itemdesc, amount) VALUES ($1, $2, $3, $4, $5) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.itemizedbalanceforward_update(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, feesitemid text DEFAULT NULL, itemdesc text DEFAULT NULL, amount double precision DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.itemizedbalanceforward SET itemdesc = $4, amount = $5
        WHERE studentid = $1::citext AND schoolid = $2::citext AND feesitemid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.itemizedbalanceforward_delete(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, feesitemid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.itemizedbalanceforward WHERE studentid = $1::citext AND schoolid = $2::citext AND feesitemid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.itemizedfeespayments_select(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, feesitemid text DEFAULT NULL)
RETURNS SETOF myfinance.itemizedfeespayments LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.itemizedfeespayments
    WHERE schoolid = $1::citext AND studentid = $2::citext AND feesitemid = $3::citext
$$;

CREATE FUNCTION myfinance.itemizedfeespayments_search(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, feesitemid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, paid double precision DEFAULT NULL, datepaid timestamp DEFAULT NULL, receiptno text DEFAULT NULL)
RETURNS SETOF myfinance.itemizedfeespayments LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.itemizedfeespayments
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR studentid LIKE $2::citext)
      AND ($3 IS NULL OR feesitemid LIKE $3::citext)
      AND ($4 IS NULL OR termid LIKE $4::citext)
      AND ($5 IS NULL OR amount = $5)
      AND ($6 IS NULL OR paid = $6)
      AND ($7 IS NULL OR datepaid = $7)
      AND ($8 IS NULL OR receiptno LIKE $8::citext)
$$;

CREATE FUNCTION myfinance.itemizedfeespayments_insert(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, feesitemid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, paid double precision DEFAULT NULL, datepaid timestamp DEFAULT NULL, receiptno text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.itemizedfeespayments (schoolid, studentid, feesitemid, termid, amount, paid, datepaid, receiptno) VALUES ($1, $2, $3, $4, $5, $6, $7, $8) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.itemizedfeespayments_update(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, feesitemid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, paid double precision DEFAULT NULL, datepaid timestamp DEFAULT NULL, receiptno text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.itemizedfeespayments SET termid = $4, amount = $5, paid = $6, datepaid = $7, receiptno = $8
        WHERE schoolid = $1::citext AND studentid = $2::citext AND feesitemid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.itemizedfeespayments_delete(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, feesitemid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.itemizedfeespayments WHERE schoolid = $1::citext AND studentid = $2::citext AND feesitemid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.itemizedfeespaymentsrpt_select(itemid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL)
RETURNS SETOF myfinance.itemizedfeespaymentsrpt LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.itemizedfeespaymentsrpt
    WHERE itemid = $1::citext AND schoolid = $2::citext AND studentid = $3::citext
$$;

CREATE FUNCTION myfinance.itemizedfeespaymentsrpt_search(itemid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL, feesitemid text DEFAULT NULL, itemdesc text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, receiptno text DEFAULT NULL, datepaid timestamp DEFAULT NULL, paid double precision DEFAULT NULL)
RETURNS SETOF myfinance.itemizedfeespaymentsrpt LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.itemizedfeespaymentsrpt
    WHERE ($1 IS NULL OR itemid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR studentid LIKE $3::citext)
      AND ($4 IS NULL OR feesitemid LIKE $4::citext)
      AND ($5 IS NULL OR itemdesc LIKE $5::citext)
      AND ($6 IS NULL OR termid LIKE $6::citext)
      AND ($7 IS NULL OR amount = $7)
      AND ($8 IS NULL OR receiptno LIKE $8::citext)
      AND ($9 IS NULL OR datepaid = $9)
      AND ($10 IS NULL OR paid = $10)
$$;

CREATE FUNCTION myfinance.itemizedfeespaymentsrpt_insert(itemid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL, feesitemid text DEFAULT NULL, itemdesc text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, receiptno text DEFAULT NULL, datepaid timestamp DEFAULT NULL, paid double precision DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.itemizedfeespaymentsrpt (itemid, schoolid, studentid, feesitemid, itemdesc, termid, amount, receiptno, datepaid, paid) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9, $10) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.itemizedfeespaymentsrpt_update(itemid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL, feesitemid text DEFAULT NULL, itemdesc text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, receiptno text DEFAULT NULL, datepaid timestamp DEFAULT NULL, paid double precision DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.itemizedfeespaymentsrpt SET feesitemid = $4, itemdesc = $5, termid = $6, amount = $7, receiptno = $8, datepaid = $9, paid = $10
        WHERE itemid = $1::citext AND schoolid = $2::citext AND studentid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.itemizedfeespaymentsrpt_delete(itemid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.itemizedfeespaymentsrpt WHERE itemid = $1::citext AND schoolid = $2::citext AND studentid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.itemizedfundbf_select(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, feesitemid text DEFAULT NULL)
RETURNS SETOF myfinance.itemizedfundbf LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.itemizedfundbf
    WHERE studentid = $1::citext AND schoolid = $2::citext AND feesitemid = $3::citext
$$;

CREATE FUNCTION myfinance.itemizedfundbf_search(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, feesitemid text DEFAULT NULL, itemdesc text DEFAULT NULL, amount double precision DEFAULT NULL)
RETURNS SETOF myfinance.itemizedfundbf LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.itemizedfundbf
    WHERE ($1 IS NULL OR studentid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR feesitemid LIKE $3::citext)
      AND ($4 IS NULL OR itemdesc LIKE $4::citext)
      AND ($5 IS NULL OR amount = $5)
$$;

CREATE FUNCTION myfinance.itemizedfundbf_insert(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, feesitemid text DEFAULT NULL, itemdesc text DEFAULT NULL, amount double precision DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.itemizedfundbf (studentid, schoolid, feesitemid, itemdesc, amount) VALUES ($1, $2, $3, $4, $5) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.itemizedfundbf_update(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, feesitemid text DEFAULT NULL, itemdesc text DEFAULT NULL, amount double precision DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.itemizedfundbf SET itemdesc = $4, amount = $5
        WHERE studentid = $1::citext AND schoolid = $2::citext AND feesitemid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.itemizedfundbf_delete(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, feesitemid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.itemizedfundbf WHERE studentid = $1::citext AND schoolid = $2::citext AND feesitemid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.itemizedfundpayments_select(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, feesitemid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF myfinance.itemizedfundpayments LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.itemizedfundpayments
    WHERE schoolid = $1::citext AND studentid = $2::citext AND feesitemid = $3::citext AND termid = $4::citext
$$;

CREATE FUNCTION myfinance.itemizedfundpayments_search(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, feesitemid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, paid double precision DEFAULT NULL, datepaid timestamp DEFAULT NULL, receiptno text DEFAULT NULL)
RETURNS SETOF myfinance.itemizedfundpayments LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.itemizedfundpayments
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR studentid LIKE $2::citext)
      AND ($3 IS NULL OR feesitemid LIKE $3::citext)
      AND ($4 IS NULL OR termid LIKE $4::citext)
      AND ($5 IS NULL OR amount = $5)
      AND ($6 IS NULL OR paid = $6)
      AND ($7 IS NULL OR datepaid = $7)
      AND ($8 IS NULL OR receiptno LIKE $8::citext)
$$;

CREATE FUNCTION myfinance.itemizedfundpayments_insert(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, feesitemid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, paid double precision DEFAULT NULL, datepaid timestamp DEFAULT NULL, receiptno text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.itemizedfundpayments (schoolid, studentid, feesitemid, termid, amount, paid, datepaid, receiptno) VALUES ($1, $2, $3, $4, $5, $6, $7, $8) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.itemizedfundpayments_update(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, feesitemid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, paid double precision DEFAULT NULL, datepaid timestamp DEFAULT NULL, receiptno text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.itemizedfundpayments SET amount = $5, paid = $6, datepaid = $7, receiptno = $8
        WHERE schoolid = $1::citext AND studentid = $2::citext AND feesitemid = $3::citext AND termid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.itemizedfundpayments_delete(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, feesitemid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.itemizedfundpayments WHERE schoolid = $1::citext AND studentid = $2::citext AND feesitemid = $3::citext AND termid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.itemizedfundpaymentsrpt_select(itemid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF myfinance.itemizedfundpaymentsrpt LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.itemizedfundpaymentsrpt
    WHERE itemid = $1::citext AND schoolid = $2::citext AND studentid = $3::citext AND termid = $4::citext
$$;

CREATE FUNCTION myfinance.itemizedfundpaymentsrpt_search(itemid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, feesitemid text DEFAULT NULL, itemdesc text DEFAULT NULL, amount double precision DEFAULT NULL, receiptno text DEFAULT NULL, datepaid timestamp DEFAULT NULL, paid double precision DEFAULT NULL)
RETURNS SETOF myfinance.itemizedfundpaymentsrpt LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.itemizedfundpaymentsrpt
    WHERE ($1 IS NULL OR itemid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR studentid LIKE $3::citext)
      AND ($4 IS NULL OR termid LIKE $4::citext)
      AND ($5 IS NULL OR feesitemid LIKE $5::citext)
      AND ($6 IS NULL OR itemdesc LIKE $6::citext)
      AND ($7 IS NULL OR amount = $7)
      AND ($8 IS NULL OR receiptno LIKE $8::citext)
      AND ($9 IS NULL OR datepaid = $9)
      AND ($10 IS NULL OR paid = $10)
$$;

CREATE FUNCTION myfinance.itemizedfundpaymentsrpt_insert(itemid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, feesitemid text DEFAULT NULL, itemdesc text DEFAULT NULL, amount double precision DEFAULT NULL, receiptno text DEFAULT NULL, datepaid timestamp DEFAULT NULL, paid double precision DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.itemizedfundpaymentsrpt (itemid, schoolid, studentid, termid, feesitemid, itemdesc, amount, receiptno, datepaid, paid) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9, $10) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.itemizedfundpaymentsrpt_update(itemid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, feesitemid text DEFAULT NULL, itemdesc text DEFAULT NULL, amount double precision DEFAULT NULL, receiptno text DEFAULT NULL, datepaid timestamp DEFAULT NULL, paid double precision DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.itemizedfundpaymentsrpt SET feesitemid = $5, itemdesc = $6, amount = $7, receiptno = $8, datepaid = $9, paid = $10
        WHERE itemid = $1::citext AND schoolid = $2::citext AND studentid = $3::citext AND termid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.itemizedfundpaymentsrpt_delete(itemid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.itemizedfundpaymentsrpt WHERE itemid = $1::citext AND schoolid = $2::citext AND studentid = $3::citext AND termid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.otherpayment_select(paymentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF myfinance.otherpayment LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.otherpayment
    WHERE paymentid = $1::citext AND schoolid = $2::citext AND termid = $3::citext
$$;

CREATE FUNCTION myfinance.otherpayment_search(paymentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, paymenttypeid text DEFAULT NULL, descr text DEFAULT NULL, receiptno text DEFAULT NULL, cashierid text DEFAULT NULL, paymentdate timestamp DEFAULT NULL)
RETURNS SETOF myfinance.otherpayment LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.otherpayment
    WHERE ($1 IS NULL OR paymentid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR termid LIKE $3::citext)
      AND ($4 IS NULL OR amount = $4)
      AND ($5 IS NULL OR paymenttypeid LIKE $5::citext)
      AND ($6 IS NULL OR descr LIKE $6::citext)
      AND ($7 IS NULL OR receiptno LIKE $7::citext)
      AND ($8 IS NULL OR cashierid LIKE $8::citext)
      AND ($9 IS NULL OR paymentdate = $9)
$$;

CREATE FUNCTION myfinance.otherpayment_insert(paymentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, paymenttypeid text DEFAULT NULL, descr text DEFAULT NULL, receiptno text DEFAULT NULL, cashierid text DEFAULT NULL, paymentdate timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.otherpayment (paymentid, schoolid, termid, amount, paymenttypeid, descr, receiptno, cashierid, paymentdate) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.otherpayment_update(paymentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, amount double precision DEFAULT NULL, paymenttypeid text DEFAULT NULL, descr text DEFAULT NULL, receiptno text DEFAULT NULL, cashierid text DEFAULT NULL, paymentdate timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.otherpayment SET amount = $4, paymenttypeid = $5, descr = $6, receiptno = $7, cashierid = $8, paymentdate = $9
        WHERE paymentid = $1::citext AND schoolid = $2::citext AND termid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.otherpayment_delete(paymentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.otherpayment WHERE paymentid = $1::citext AND schoolid = $2::citext AND termid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.paymentsettings_select(schoolid text DEFAULT NULL)
RETURNS SETOF myfinance.paymentsettings LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.paymentsettings
    WHERE schoolid = $1::citext
$$;

CREATE FUNCTION myfinance.paymentsettings_search(schoolid text DEFAULT NULL, allowbackdate boolean DEFAULT NULL, allowfuturedate boolean DEFAULT NULL, itemized boolean DEFAULT NULL)
RETURNS SETOF myfinance.paymentsettings LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.paymentsettings
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR allowbackdate = $2)
      AND ($3 IS NULL OR allowfuturedate = $3)
      AND ($4 IS NULL OR itemized = $4)
$$;

CREATE FUNCTION myfinance.paymentsettings_insert(schoolid text DEFAULT NULL, allowbackdate boolean DEFAULT NULL, allowfuturedate boolean DEFAULT NULL, itemized boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.paymentsettings (schoolid, allowbackdate, allowfuturedate, itemized) VALUES ($1, $2, $3, $4) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.paymentsettings_update(schoolid text DEFAULT NULL, allowbackdate boolean DEFAULT NULL, allowfuturedate boolean DEFAULT NULL, itemized boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.paymentsettings SET allowbackdate = $2, allowfuturedate = $3, itemized = $4
        WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.paymentsettings_delete(schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.paymentsettings WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION myfinance.permitdetails_select(schoolid text DEFAULT NULL, studentid text DEFAULT NULL)
RETURNS SETOF myfinance.permitdetails LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.permitdetails
    WHERE schoolid = $1::citext AND studentid = $2::citext
$$;

CREATE FUNCTION myfinance.permitdetails_search(schoolid text DEFAULT NULL, termid text DEFAULT NULL, studentid text DEFAULT NULL, permitno text DEFAULT NULL, permitdate timestamp DEFAULT NULL, expiry timestamp DEFAULT NULL, type text DEFAULT NULL)
RETURNS SETOF myfinance.permitdetails LANGUAGE sql STABLE AS $$
    SELECT * FROM myfinance.permitdetails
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR termid LIKE $2::citext)
      AND ($3 IS NULL OR studentid LIKE $3::citext)
      AND ($4 IS NULL OR permitno LIKE $4::citext)
      AND ($5 IS NULL OR permitdate = $5)
      AND ($6 IS NULL OR expiry = $6)
      AND ($7 IS NULL OR type LIKE $7::citext)
$$;

CREATE FUNCTION myfinance.permitdetails_insert(schoolid text DEFAULT NULL, termid text DEFAULT NULL, studentid text DEFAULT NULL, permitno text DEFAULT NULL, permitdate timestamp DEFAULT NULL, expiry timestamp DEFAULT NULL, type text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO myfinance.permitdetails (schoolid, termid, studentid, permitno, permitdate, expiry, type) VALUES ($1, $2, $3, $4, $5, $6, $7) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION myfinance.permitdetails_update(schoolid text DEFAULT NULL, termid text DEFAULT NULL, studentid text DEFAULT NULL, permitno text DEFAULT NULL, permitdate timestamp DEFAULT NULL, expiry timestamp DEFAULT NULL, type text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE myfinance.permitdetails SET termid = $2, permitno = $4, permitdate = $5, expiry = $6, type = $7
        WHERE schoolid = $1::citext AND studentid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION myfinance.permitdetails_delete(schoolid text DEFAULT NULL, studentid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM myfinance.permitdetails WHERE schoolid = $1::citext AND studentid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION pupil.guardian_select(studentid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF pupil.guardian LANGUAGE sql STABLE AS $$
    SELECT * FROM pupil.guardian
    WHERE studentid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION pupil.guardian_search(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, title text DEFAULT NULL, guardname text DEFAULT NULL, gender text DEFAULT NULL, maritalstatus text DEFAULT NULL, countryid text DEFAULT NULL, guardtype text DEFAULT NULL, occupation text DEFAULT NULL, workphone text DEFAULT NULL, homephone text DEFAULT NULL, address text DEFAULT NULL, email text DEFAULT NULL, highesteducationid text DEFAULT NULL, religion text DEFAULT NULL)
RETURNS SETOF pupil.guardian LANGUAGE sql STABLE AS $$
    SELECT * FROM pupil.guardian
    WHERE ($1 IS NULL OR studentid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR title LIKE $3::citext)
      AND ($4 IS NULL OR guardname LIKE $4::citext)
      AND ($5 IS NULL OR gender LIKE $5::citext)
      AND ($6 IS NULL OR maritalstatus LIKE $6::citext)
      AND ($7 IS NULL OR countryid LIKE $7::citext)
      AND ($8 IS NULL OR guardtype LIKE $8::citext)
      AND ($9 IS NULL OR occupation LIKE $9::citext)
      AND ($10 IS NULL OR workphone LIKE $10::citext)
      AND ($11 IS NULL OR homephone LIKE $11::citext)
      AND ($12 IS NULL OR address LIKE $12::citext)
      AND ($13 IS NULL OR email LIKE $13::citext)
      AND ($14 IS NULL OR highesteducationid LIKE $14::citext)
      AND ($15 IS NULL OR religion LIKE $15::citext)
$$;

CREATE FUNCTION pupil.guardian_insert(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, title text DEFAULT NULL, guardname text DEFAULT NULL, gender text DEFAULT NULL, maritalstatus text DEFAULT NULL, countryid text DEFAULT NULL, guardtype text DEFAULT NULL, occupation text DEFAULT NULL, workphone text DEFAULT NULL, homephone text DEFAULT NULL, address text DEFAULT NULL, email text DEFAULT NULL, highesteducationid text DEFAULT NULL, religion text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO pupil.guardian (studentid, schoolid, title, guardname, gender, maritalstatus, countryid, guardtype, occupation, workphone, homephone, address, email, highesteducationid, religion) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9, $10, $11, $12, $13, $14, $15) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION pupil.guardian_update(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, title text DEFAULT NULL, guardname text DEFAULT NULL, gender text DEFAULT NULL, maritalstatus text DEFAULT NULL, countryid text DEFAULT NULL, guardtype text DEFAULT NULL, occupation text DEFAULT NULL, workphone text DEFAULT NULL, homephone text DEFAULT NULL, address text DEFAULT NULL, email text DEFAULT NULL, highesteducationid text DEFAULT NULL, religion text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE pupil.guardian SET title = $3, guardname = $4, gender = $5, maritalstatus = $6, countryid = $7, guardtype = $8, occupation = $9, workphone = $10, homephone = $11, address = $12, email = $13, highesteducationid = $14, religion = $15
        WHERE studentid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION pupil.guardian_delete(studentid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM pupil.guardian WHERE studentid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION pupil.students_select(studentid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF pupil.students LANGUAGE sql STABLE AS $$
    SELECT * FROM pupil.students
    WHERE studentid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION pupil.students_search(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, surname text DEFAULT NULL, firstname text DEFAULT NULL, othername text DEFAULT NULL, gender text DEFAULT NULL, dob timestamp DEFAULT NULL, pob text DEFAULT NULL, postaddress text DEFAULT NULL, email text DEFAULT NULL, phoneno text DEFAULT NULL, passportno text DEFAULT NULL, nationalidcardno text DEFAULT NULL, religion text DEFAULT NULL, denomination text DEFAULT NULL, maritalstatus text DEFAULT NULL, doa timestamp DEFAULT NULL, accountno text DEFAULT NULL, healthstatus text DEFAULT NULL, dormid text DEFAULT NULL, houseid text DEFAULT NULL, programid text DEFAULT NULL, countryid text DEFAULT NULL, languageid text DEFAULT NULL, cityid text DEFAULT NULL, placementtest double precision DEFAULT NULL, notes text DEFAULT NULL, prevsch text DEFAULT NULL, prevclass text DEFAULT NULL, firsttermid text DEFAULT NULL, firstclassid text DEFAULT NULL, scholarshipid text DEFAULT NULL, image bytea DEFAULT NULL, contenttype text DEFAULT NULL, graduated boolean DEFAULT NULL, graddate timestamp DEFAULT NULL, createdate timestamp DEFAULT NULL, disabilities text DEFAULT NULL, bloodgroup text DEFAULT NULL, specialneed text DEFAULT NULL)
RETURNS SETOF pupil.students LANGUAGE sql STABLE AS $$
    SELECT * FROM pupil.students
    WHERE ($1 IS NULL OR studentid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR surname LIKE $3::citext)
      AND ($4 IS NULL OR firstname LIKE $4::citext)
      AND ($5 IS NULL OR othername LIKE $5::citext)
      AND ($6 IS NULL OR gender LIKE $6::citext)
      AND ($7 IS NULL OR dob = $7)
      AND ($8 IS NULL OR pob LIKE $8::citext)
      AND ($9 IS NULL OR postaddress LIKE $9::citext)
      AND ($10 IS NULL OR email LIKE $10::citext)
      AND ($11 IS NULL OR phoneno LIKE $11::citext)
      AND ($12 IS NULL OR passportno LIKE $12::citext)
      AND ($13 IS NULL OR nationalidcardno LIKE $13::citext)
      AND ($14 IS NULL OR religion LIKE $14::citext)
      AND ($15 IS NULL OR denomination LIKE $15::citext)
      AND ($16 IS NULL OR maritalstatus LIKE $16::citext)
      AND ($17 IS NULL OR doa = $17)
      AND ($18 IS NULL OR accountno LIKE $18::citext)
      AND ($19 IS NULL OR healthstatus LIKE $19::citext)
      AND ($20 IS NULL OR dormid LIKE $20::citext)
      AND ($21 IS NULL OR houseid LIKE $21::citext)
      AND ($22 IS NULL OR programid LIKE $22::citext)
      AND ($23 IS NULL OR countryid LIKE $23::citext)
      AND ($24 IS NULL OR languageid LIKE $24::citext)
      AND ($25 IS NULL OR cityid LIKE $25::citext)
      AND ($26 IS NULL OR placementtest = $26)
      AND ($27 IS NULL OR notes LIKE $27::citext)
      AND ($28 IS NULL OR prevsch LIKE $28::citext)
      AND ($29 IS NULL OR prevclass LIKE $29::citext)
      AND ($30 IS NULL OR firsttermid LIKE $30::citext)
      AND ($31 IS NULL OR firstclassid LIKE $31::citext)
      AND ($32 IS NULL OR scholarshipid LIKE $32::citext)
      AND ($33 IS NULL OR image = $33)
      AND ($34 IS NULL OR contenttype LIKE $34::citext)
      AND ($35 IS NULL OR graduated = $35)
      AND ($36 IS NULL OR graddate = $36)
      AND ($37 IS NULL OR createdate = $37)
      AND ($38 IS NULL OR disabilities LIKE $38::citext)
      AND ($39 IS NULL OR bloodgroup LIKE $39::citext)
      AND ($40 IS NULL OR specialneed LIKE $40::citext)
$$;

CREATE FUNCTION pupil.students_insert(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, surname text DEFAULT NULL, firstname text DEFAULT NULL, othername text DEFAULT NULL, gender text DEFAULT NULL, dob timestamp DEFAULT NULL, pob text DEFAULT NULL, postaddress text DEFAULT NULL, email text DEFAULT NULL, phoneno text DEFAULT NULL, passportno text DEFAULT NULL, nationalidcardno text DEFAULT NULL, religion text DEFAULT NULL, denomination text DEFAULT NULL, maritalstatus text DEFAULT NULL, doa timestamp DEFAULT NULL, accountno text DEFAULT NULL, healthstatus text DEFAULT NULL, dormid text DEFAULT NULL, houseid text DEFAULT NULL, programid text DEFAULT NULL, countryid text DEFAULT NULL, languageid text DEFAULT NULL, cityid text DEFAULT NULL, placementtest double precision DEFAULT NULL, notes text DEFAULT NULL, prevsch text DEFAULT NULL, prevclass text DEFAULT NULL, firsttermid text DEFAULT NULL, firstclassid text DEFAULT NULL, scholarshipid text DEFAULT NULL, image bytea DEFAULT NULL, contenttype text DEFAULT NULL, graduated boolean DEFAULT NULL, graddate timestamp DEFAULT NULL, createdate timestamp DEFAULT NULL, disabilities text DEFAULT NULL, bloodgroup text DEFAULT NULL, specialneed text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO pupil.students (studentid, schoolid, surname, firstname, othername, gender, dob, pob, postaddress, email, phoneno, passportno, nationalidcardno, religion, denomination, maritalstatus, doa, accountno, healthstatus, dormid, houseid, programid, countryid, languageid, cityid, placementtest, notes, prevsch, prevclass, firsttermid, firstclassid, scholarshipid, image, contenttype, graduated, graddate, createdate, disabilities, bloodgroup, specialneed) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9, $10, $11, $12, $13, $14, $15, $16, $17, $18, $19, $20, $21, $22, $23, $24, $25, $26, $27, $28, $29, $30, $31, $32, $33, $34, $35, $36, $37, $38, $39, $40) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION pupil.students_update(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, surname text DEFAULT NULL, firstname text DEFAULT NULL, othername text DEFAULT NULL, gender text DEFAULT NULL, dob timestamp DEFAULT NULL, pob text DEFAULT NULL, postaddress text DEFAULT NULL, email text DEFAULT NULL, phoneno text DEFAULT NULL, passportno text DEFAULT NULL, nationalidcardno text DEFAULT NULL, religion text DEFAULT NULL, denomination text DEFAULT NULL, maritalstatus text DEFAULT NULL, doa timestamp DEFAULT NULL, accountno text DEFAULT NULL, healthstatus text DEFAULT NULL, dormid text DEFAULT NULL, houseid text DEFAULT NULL, programid text DEFAULT NULL, countryid text DEFAULT NULL, languageid text DEFAULT NULL, cityid text DEFAULT NULL, placementtest double precision DEFAULT NULL, notes text DEFAULT NULL, prevsch text DEFAULT NULL, prevclass text DEFAULT NULL, firsttermid text DEFAULT NULL, firstclassid text DEFAULT NULL, scholarshipid text DEFAULT NULL, image bytea DEFAULT NULL, contenttype text DEFAULT NULL, graduated boolean DEFAULT NULL, graddate timestamp DEFAULT NULL, createdate timestamp DEFAULT NULL, disabilities text DEFAULT NULL, bloodgroup text DEFAULT NULL, specialneed text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE pupil.students SET surname = $3, firstname = $4, othername = $5, gender = $6, dob = $7, pob = $8, postaddress = $9, email = $10, phoneno = $11, passportno = $12, nationalidcardno = $13, religion = $14, denomination = $15, maritalstatus = $16, doa = $17, accountno = $18, healthstatus = $19, dormid = $20, houseid = $21, programid = $22, countryid = $23, languageid = $24, cityid = $25, placementtest = $26, notes = $27, prevsch = $28, prevclass = $29, firsttermid = $30, firstclassid = $31, scholarshipid = $32, image = $33, contenttype = $34, graduated = $35, graddate = $36, createdate = $37, disabilities = $38, bloodgroup = $39, specialneed = $40
        WHERE studentid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION pupil.students_delete(studentid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM pupil.students WHERE studentid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.academicremarks_select(remarkid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.academic_remarks LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.academic_remarks
    WHERE remarkid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.academicremarks_search(remarkid text DEFAULT NULL, schoolid text DEFAULT NULL, aggregatefrom numeric DEFAULT NULL, aggregateto numeric DEFAULT NULL, remark text DEFAULT NULL, classgroupid text DEFAULT NULL)
RETURNS SETOF velveria.academic_remarks LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.academic_remarks
    WHERE ($1 IS NULL OR remarkid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR aggregatefrom = $3)
      AND ($4 IS NULL OR aggregateto = $4)
      AND ($5 IS NULL OR remark LIKE $5::citext)
      AND ($6 IS NULL OR classgroupid LIKE $6::citext)
$$;

CREATE FUNCTION velveria.academicremarks_insert(remarkid text DEFAULT NULL, schoolid text DEFAULT NULL, aggregatefrom numeric DEFAULT NULL, aggregateto numeric DEFAULT NULL, remark text DEFAULT NULL, classgroupid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.academic_remarks (remarkid, schoolid, aggregatefrom, aggregateto, remark, classgroupid) VALUES ($1, $2, $3, $4, $5, $6) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.academicremarks_update(remarkid text DEFAULT NULL, schoolid text DEFAULT NULL, aggregatefrom numeric DEFAULT NULL, aggregateto numeric DEFAULT NULL, remark text DEFAULT NULL, classgroupid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.academic_remarks SET aggregatefrom = $3, aggregateto = $4, remark = $5, classgroupid = $6
        WHERE remarkid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.academicremarks_delete(remarkid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.academic_remarks WHERE remarkid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.assessment_select(assessmentid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, courseid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF velveria.assessment LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.assessment
    WHERE assessment_id = $1::citext AND student_id = $2::citext AND school_id = $3::citext AND courseid = $4::citext AND termid = $5::citext
$$;

CREATE FUNCTION velveria.assessment_search(assessmentid text DEFAULT NULL, examid text DEFAULT NULL, date timestamp DEFAULT NULL, marks numeric DEFAULT NULL, studentid text DEFAULT NULL, yearid text DEFAULT NULL, schoolid text DEFAULT NULL, courseid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF velveria.assessment LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.assessment
    WHERE ($1 IS NULL OR assessment_id LIKE $1::citext)
      AND ($2 IS NULL OR exam_id LIKE $2::citext)
      AND ($3 IS NULL OR date = $3)
      AND ($4 IS NULL OR marks = $4)
      AND ($5 IS NULL OR student_id LIKE $5::citext)
      AND ($6 IS NULL OR year_id LIKE $6::citext)
      AND ($7 IS NULL OR school_id LIKE $7::citext)
      AND ($8 IS NULL OR courseid LIKE $8::citext)
      AND ($9 IS NULL OR termid LIKE $9::citext)
$$;

CREATE FUNCTION velveria.assessment_insert(assessmentid text DEFAULT NULL, examid text DEFAULT NULL, date timestamp DEFAULT NULL, marks numeric DEFAULT NULL, studentid text DEFAULT NULL, yearid text DEFAULT NULL, schoolid text DEFAULT NULL, courseid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.assessment (assessment_id, exam_id, date, marks, student_id, year_id, school_id, courseid, termid) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.assessment_update(assessmentid text DEFAULT NULL, examid text DEFAULT NULL, date timestamp DEFAULT NULL, marks numeric DEFAULT NULL, studentid text DEFAULT NULL, yearid text DEFAULT NULL, schoolid text DEFAULT NULL, courseid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.assessment SET exam_id = $2, date = $3, marks = $4, year_id = $6
        WHERE assessment_id = $1::citext AND student_id = $5::citext AND school_id = $7::citext AND courseid = $8::citext AND termid = $9::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.assessment_delete(assessmentid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, courseid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.assessment WHERE assessment_id = $1::citext AND student_id = $2::citext AND school_id = $3::citext AND courseid = $4::citext AND termid = $5::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.attendance_select(attendanceid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL, classid text DEFAULT NULL)
RETURNS SETOF velveria.attendance LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.attendance
    WHERE attendanceid = $1::citext AND schoolid = $2::citext AND studentid = $3::citext AND classid = $4::citext
$$;

CREATE FUNCTION velveria.attendance_search(attendanceid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL, classid text DEFAULT NULL, termid text DEFAULT NULL, present boolean DEFAULT NULL, date timestamp DEFAULT NULL)
RETURNS SETOF velveria.attendance LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.attendance
    WHERE ($1 IS NULL OR attendanceid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR studentid LIKE $3::citext)
      AND ($4 IS NULL OR classid LIKE $4::citext)
      AND ($5 IS NULL OR termid LIKE $5::citext)
      AND ($6 IS NULL OR present = $6)
      AND ($7 IS NULL OR date = $7)
$$;

CREATE FUNCTION velveria.attendance_insert(attendanceid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL, classid text DEFAULT NULL, termid text DEFAULT NULL, present boolean DEFAULT NULL, date timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.attendance (attendanceid, schoolid, studentid, classid, termid, present, date) VALUES ($1, $2, $3, $4, $5, $6, $7) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.attendance_update(attendanceid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL, classid text DEFAULT NULL, termid text DEFAULT NULL, present boolean DEFAULT NULL, date timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.attendance SET termid = $5, present = $6, date = $7
        WHERE attendanceid = $1::citext AND schoolid = $2::citext AND studentid = $3::citext AND classid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.attendance_delete(attendanceid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL, classid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.attendance WHERE attendanceid = $1::citext AND schoolid = $2::citext AND studentid = $3::citext AND classid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.city_select(cityid text DEFAULT NULL)
RETURNS SETOF velveria.city LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.city
    WHERE cityid = $1::citext
$$;

CREATE FUNCTION velveria.city_search(cityid text DEFAULT NULL, city text DEFAULT NULL, countryid text DEFAULT NULL)
RETURNS SETOF velveria.city LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.city
    WHERE ($1 IS NULL OR cityid LIKE $1::citext)
      AND ($2 IS NULL OR city LIKE $2::citext)
      AND ($3 IS NULL OR countryid LIKE $3::citext)
$$;

CREATE FUNCTION velveria.city_insert(cityid text DEFAULT NULL, city text DEFAULT NULL, countryid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.city (cityid, city, countryid) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.city_update(cityid text DEFAULT NULL, city text DEFAULT NULL, countryid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.city SET city = $2, countryid = $3
        WHERE cityid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.city_delete(cityid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.city WHERE cityid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.classassessmentdetails_select(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, scoretypeid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF velveria.classassessmentdetails LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classassessmentdetails
    WHERE schoolid = $1::citext AND studentid = $2::citext AND scoretypeid = $3::citext AND classid = $4::citext AND subjectid = $5::citext AND termid = $6::citext
$$;

CREATE FUNCTION velveria.classassessmentdetails_search(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, scoretypeid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL, termid text DEFAULT NULL, scoretotal double precision DEFAULT NULL)
RETURNS SETOF velveria.classassessmentdetails LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classassessmentdetails
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR studentid LIKE $2::citext)
      AND ($3 IS NULL OR scoretypeid LIKE $3::citext)
      AND ($4 IS NULL OR classid LIKE $4::citext)
      AND ($5 IS NULL OR subjectid LIKE $5::citext)
      AND ($6 IS NULL OR termid LIKE $6::citext)
      AND ($7 IS NULL OR scoretotal = $7)
$$;

CREATE FUNCTION velveria.classassessmentdetails_insert(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, scoretypeid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL, termid text DEFAULT NULL, scoretotal double precision DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.classassessmentdetails (schoolid, studentid, scoretypeid, classid, subjectid, termid, scoretotal) VALUES ($1, $2, $3, $4, $5, $6, $7) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.classassessmentdetails_update(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, scoretypeid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL, termid text DEFAULT NULL, scoretotal double precision DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.classassessmentdetails SET scoretotal = $7
        WHERE schoolid = $1::citext AND studentid = $2::citext AND scoretypeid = $3::citext AND classid = $4::citext AND subjectid = $5::citext AND termid = $6::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.classassessmentdetails_delete(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, scoretypeid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.classassessmentdetails WHERE schoolid = $1::citext AND studentid = $2::citext AND scoretypeid = $3::citext AND classid = $4::citext AND subjectid = $5::citext AND termid = $6::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.classassessments_select(assessmentid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL, examtypeid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF velveria.classassessments LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classassessments
    WHERE assessmentid = $1::citext AND schoolid = $2::citext AND studentid = $3::citext AND examtypeid = $4::citext AND classid = $5::citext AND subjectid = $6::citext AND termid = $7::citext
$$;

CREATE FUNCTION velveria.classassessments_search(assessmentid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL, examtypeid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL, termid text DEFAULT NULL, mark double precision DEFAULT NULL, assessmentdate timestamp DEFAULT NULL)
RETURNS SETOF velveria.classassessments LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classassessments
    WHERE ($1 IS NULL OR assessmentid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR studentid LIKE $3::citext)
      AND ($4 IS NULL OR examtypeid LIKE $4::citext)
      AND ($5 IS NULL OR classid LIKE $5::citext)
      AND ($6 IS NULL OR subjectid LIKE $6::citext)
      AND ($7 IS NULL OR termid LIKE $7::citext)
      AND ($8 IS NULL OR mark = $8)
      AND ($9 IS NULL OR assessmentdate = $9)
$$;

CREATE FUNCTION velveria.classassessments_insert(assessmentid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL, examtypeid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL, termid text DEFAULT NULL, mark double precision DEFAULT NULL, assessmentdate timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.classassessments (assessmentid, schoolid, studentid, examtypeid, classid, subjectid, termid, mark, assessmentdate) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.classassessments_update(assessmentid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL, examtypeid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL, termid text DEFAULT NULL, mark double precision DEFAULT NULL, assessmentdate timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.classassessments SET mark = $8, assessmentdate = $9
        WHERE assessmentid = $1::citext AND schoolid = $2::citext AND studentid = $3::citext AND examtypeid = $4::citext AND classid = $5::citext AND subjectid = $6::citext AND termid = $7::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.classassessments_delete(assessmentid text DEFAULT NULL, schoolid text DEFAULT NULL, studentid text DEFAULT NULL, examtypeid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.classassessments WHERE assessmentid = $1::citext AND schoolid = $2::citext AND studentid = $3::citext AND examtypeid = $4::citext AND classid = $5::citext AND subjectid = $6::citext AND termid = $7::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.classassessmentsummary_select(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL)
RETURNS SETOF velveria.classassessmentsummary LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classassessmentsummary
    WHERE schoolid = $1::citext AND studentid = $2::citext AND termid = $3::citext AND classid = $4::citext AND subjectid = $5::citext
$$;

CREATE FUNCTION velveria.classassessmentsummary_search(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL, totalmarks double precision DEFAULT NULL, grade text DEFAULT NULL, classposition text DEFAULT NULL, levelposition text DEFAULT NULL, remarks text DEFAULT NULL)
RETURNS SETOF velveria.classassessmentsummary LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classassessmentsummary
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR studentid LIKE $2::citext)
      AND ($3 IS NULL OR termid LIKE $3::citext)
      AND ($4 IS NULL OR classid LIKE $4::citext)
      AND ($5 IS NULL OR subjectid LIKE $5::citext)
      AND ($6 IS NULL OR totalmarks = $6)
      AND ($7 IS NULL OR grade LIKE $7::citext)
      AND ($8 IS NULL OR classposition LIKE $8::citext)
      AND ($9 IS NULL OR levelposition LIKE $9::citext)
      AND ($10 IS NULL OR remarks LIKE $10::citext)
$$;

CREATE FUNCTION velveria.classassessmentsummary_insert(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL, totalmarks double precision DEFAULT NULL, grade text DEFAULT NULL, classposition text DEFAULT NULL, levelposition text DEFAULT NULL, remarks text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.classassessmentsummary (schoolid, studentid, termid, classid, subjectid, totalmarks, grade, classposition, levelposition, remarks) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9, $10) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.classassessmentsummary_update(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL, totalmarks double precision DEFAULT NULL, grade text DEFAULT NULL, classposition text DEFAULT NULL, levelposition text DEFAULT NULL, remarks text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.classassessmentsummary SET totalmarks = $6, grade = $7, classposition = $8, levelposition = $9, remarks = $10
        WHERE schoolid = $1::citext AND studentid = $2::citext AND termid = $3::citext AND classid = $4::citext AND subjectid = $5::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.classassessmentsummary_delete(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.classassessmentsummary WHERE schoolid = $1::citext AND studentid = $2::citext AND termid = $3::citext AND classid = $4::citext AND subjectid = $5::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.classcategory_select(categoryid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.classcategory LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classcategory
    WHERE categoryid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.classcategory_search(categoryid text DEFAULT NULL, schoolid text DEFAULT NULL, description text DEFAULT NULL, groupid text DEFAULT NULL)
RETURNS SETOF velveria.classcategory LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classcategory
    WHERE ($1 IS NULL OR categoryid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR description LIKE $3::citext)
      AND ($4 IS NULL OR groupid LIKE $4::citext)
$$;

CREATE FUNCTION velveria.classcategory_insert(categoryid text DEFAULT NULL, schoolid text DEFAULT NULL, description text DEFAULT NULL, groupid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.classcategory (categoryid, schoolid, description, groupid) VALUES ($1, $2, $3, $4) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.classcategory_update(categoryid text DEFAULT NULL, schoolid text DEFAULT NULL, description text DEFAULT NULL, groupid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.classcategory SET description = $3, groupid = $4
        WHERE categoryid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.classcategory_delete(categoryid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.classcategory WHERE categoryid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.classes_select(classid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.classes LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classes
    WHERE classid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.classes_search(classid text DEFAULT NULL, schoolid text DEFAULT NULL, classname text DEFAULT NULL, programid text DEFAULT NULL, categoryid text DEFAULT NULL, teacherid text DEFAULT NULL, idformat text DEFAULT NULL, sortindex integer DEFAULT NULL)
RETURNS SETOF velveria.classes LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classes
    WHERE ($1 IS NULL OR classid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR classname LIKE $3::citext)
      AND ($4 IS NULL OR programid LIKE $4::citext)
      AND ($5 IS NULL OR categoryid LIKE $5::citext)
      AND ($6 IS NULL OR teacherid LIKE $6::citext)
      AND ($7 IS NULL OR idformat LIKE $7::citext)
      AND ($8 IS NULL OR sortindex = $8)
$$;

CREATE FUNCTION velveria.classes_insert(classid text DEFAULT NULL, schoolid text DEFAULT NULL, classname text DEFAULT NULL, programid text DEFAULT NULL, categoryid text DEFAULT NULL, teacherid text DEFAULT NULL, idformat text DEFAULT NULL, sortindex integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.classes (classid, schoolid, classname, programid, categoryid, teacherid, idformat, sortindex) VALUES ($1, $2, $3, $4, $5, $6, $7, $8) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.classes_update(classid text DEFAULT NULL, schoolid text DEFAULT NULL, classname text DEFAULT NULL, programid text DEFAULT NULL, categoryid text DEFAULT NULL, teacherid text DEFAULT NULL, idformat text DEFAULT NULL, sortindex integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.classes SET classname = $3, programid = $4, categoryid = $5, teacherid = $6, idformat = $7, sortindex = $8
        WHERE classid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.classes_delete(classid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.classes WHERE classid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.classesteacherhistory_select(classid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF velveria.classesteacherhistory LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classesteacherhistory
    WHERE classid = $1::citext AND schoolid = $2::citext AND termid = $3::citext
$$;

CREATE FUNCTION velveria.classesteacherhistory_search(classid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, teacherid text DEFAULT NULL)
RETURNS SETOF velveria.classesteacherhistory LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classesteacherhistory
    WHERE ($1 IS NULL OR classid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR termid LIKE $3::citext)
      AND ($4 IS NULL OR teacherid LIKE $4::citext)
$$;

CREATE FUNCTION velveria.classesteacherhistory_insert(classid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, teacherid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.classesteacherhistory (classid, schoolid, termid, teacherid) VALUES ($1, $2, $3, $4) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.classesteacherhistory_update(classid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, teacherid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.classesteacherhistory SET teacherid = $4
        WHERE classid = $1::citext AND schoolid = $2::citext AND termid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.classesteacherhistory_delete(classid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.classesteacherhistory WHERE classid = $1::citext AND schoolid = $2::citext AND termid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.classexams_select(examid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.classexams LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classexams
    WHERE exam_id = $1::citext AND school_id = $2::citext
$$;

CREATE FUNCTION velveria.classexams_search(examid text DEFAULT NULL, classid text DEFAULT NULL, examtypeid text DEFAULT NULL, examname text DEFAULT NULL, yearid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.classexams LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classexams
    WHERE ($1 IS NULL OR exam_id LIKE $1::citext)
      AND ($2 IS NULL OR class_id LIKE $2::citext)
      AND ($3 IS NULL OR examtype_id LIKE $3::citext)
      AND ($4 IS NULL OR exam_name LIKE $4::citext)
      AND ($5 IS NULL OR year_id LIKE $5::citext)
      AND ($6 IS NULL OR school_id LIKE $6::citext)
$$;

CREATE FUNCTION velveria.classexams_insert(examid text DEFAULT NULL, classid text DEFAULT NULL, examtypeid text DEFAULT NULL, examname text DEFAULT NULL, yearid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.classexams (exam_id, class_id, examtype_id, exam_name, year_id, school_id) VALUES ($1, $2, $3, $4, $5, $6) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.classexams_update(examid text DEFAULT NULL, classid text DEFAULT NULL, examtypeid text DEFAULT NULL, examname text DEFAULT NULL, yearid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.classexams SET class_id = $2, examtype_id = $3, exam_name = $4, year_id = $5
        WHERE exam_id = $1::citext AND school_id = $6::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.classexams_delete(examid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.classexams WHERE exam_id = $1::citext AND school_id = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.classgroups_select(groupid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.classgroups LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classgroups
    WHERE groupid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.classgroups_search(groupid text DEFAULT NULL, schoolid text DEFAULT NULL, description text DEFAULT NULL)
RETURNS SETOF velveria.classgroups LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classgroups
    WHERE ($1 IS NULL OR groupid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR description LIKE $3::citext)
$$;

CREATE FUNCTION velveria.classgroups_insert(groupid text DEFAULT NULL, schoolid text DEFAULT NULL, description text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.classgroups (groupid, schoolid, description) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.classgroups_update(groupid text DEFAULT NULL, schoolid text DEFAULT NULL, description text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.classgroups SET description = $3
        WHERE groupid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.classgroups_delete(groupid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.classgroups WHERE groupid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.classrooms_select(schoolid text DEFAULT NULL, roomid text DEFAULT NULL)
RETURNS SETOF velveria.classrooms LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classrooms
    WHERE schoolid = $1::citext AND roomid = $2::citext
$$;

CREATE FUNCTION velveria.classrooms_search(schoolid text DEFAULT NULL, roomid text DEFAULT NULL, title text DEFAULT NULL, descr text DEFAULT NULL, noseats integer DEFAULT NULL, availclasses integer DEFAULT NULL)
RETURNS SETOF velveria.classrooms LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classrooms
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR roomid LIKE $2::citext)
      AND ($3 IS NULL OR title LIKE $3::citext)
      AND ($4 IS NULL OR descr LIKE $4::citext)
      AND ($5 IS NULL OR noseats = $5)
      AND ($6 IS NULL OR availclasses = $6)
$$;

CREATE FUNCTION velveria.classrooms_insert(schoolid text DEFAULT NULL, roomid text DEFAULT NULL, title text DEFAULT NULL, descr text DEFAULT NULL, noseats integer DEFAULT NULL, availclasses integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.classrooms (schoolid, roomid, title, descr, noseats, availclasses) VALUES ($1, $2, $3, $4, $5, $6) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.classrooms_update(schoolid text DEFAULT NULL, roomid text DEFAULT NULL, title text DEFAULT NULL, descr text DEFAULT NULL, noseats integer DEFAULT NULL, availclasses integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.classrooms SET title = $3, descr = $4, noseats = $5, availclasses = $6
        WHERE schoolid = $1::citext AND roomid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.classrooms_delete(schoolid text DEFAULT NULL, roomid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.classrooms WHERE schoolid = $1::citext AND roomid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.classsubject_select(classsubjid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.classsubject LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classsubject
    WHERE classsubjid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.classsubject_search(classsubjid text DEFAULT NULL, schoolid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL)
RETURNS SETOF velveria.classsubject LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.classsubject
    WHERE ($1 IS NULL OR classsubjid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR classid LIKE $3::citext)
      AND ($4 IS NULL OR subjectid LIKE $4::citext)
$$;

CREATE FUNCTION velveria.classsubject_insert(classsubjid text DEFAULT NULL, schoolid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.classsubject (classsubjid, schoolid, classid, subjectid) VALUES ($1, $2, $3, $4) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.classsubject_update(classsubjid text DEFAULT NULL, schoolid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.classsubject SET classid = $3, subjectid = $4
        WHERE classsubjid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.classsubject_delete(classsubjid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.classsubject WHERE classsubjid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.course_select(courseid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.course LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.course
    WHERE courseid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.course_search(coursename text DEFAULT NULL, courseid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.course LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.course
    WHERE ($1 IS NULL OR coursename LIKE $1::citext)
      AND ($2 IS NULL OR courseid LIKE $2::citext)
      AND ($3 IS NULL OR schoolid LIKE $3::citext)
$$;

CREATE FUNCTION velveria.course_insert(coursename text DEFAULT NULL, courseid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.course (coursename, courseid, schoolid) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.course_update(coursename text DEFAULT NULL, courseid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.course SET coursename = $1
        WHERE courseid = $2::citext AND schoolid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.course_delete(courseid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.course WHERE courseid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.coursesteachers_select(id text DEFAULT NULL, schoolid text DEFAULT NULL, courseid text DEFAULT NULL, teacherid text DEFAULT NULL)
RETURNS SETOF velveria.coursesteachers LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.coursesteachers
    WHERE id = $1::citext AND school_id = $2::citext AND course_id = $3::citext AND teacher_id = $4::citext
$$;

CREATE FUNCTION velveria.coursesteachers_search(id text DEFAULT NULL, schoolid text DEFAULT NULL, courseid text DEFAULT NULL, teacherid text DEFAULT NULL, yearid text DEFAULT NULL, classid text DEFAULT NULL)
RETURNS SETOF velveria.coursesteachers LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.coursesteachers
    WHERE ($1 IS NULL OR id LIKE $1::citext)
      AND ($2 IS NULL OR school_id LIKE $2::citext)
      AND ($3 IS NULL OR course_id LIKE $3::citext)
      AND ($4 IS NULL OR teacher_id LIKE $4::citext)
      AND ($5 IS NULL OR year_id LIKE $5::citext)
      AND ($6 IS NULL OR class_id LIKE $6::citext)
$$;

CREATE FUNCTION velveria.coursesteachers_insert(id text DEFAULT NULL, schoolid text DEFAULT NULL, courseid text DEFAULT NULL, teacherid text DEFAULT NULL, yearid text DEFAULT NULL, classid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.coursesteachers (id, school_id, course_id, teacher_id, year_id, class_id) VALUES ($1, $2, $3, $4, $5, $6) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.coursesteachers_update(id text DEFAULT NULL, schoolid text DEFAULT NULL, courseid text DEFAULT NULL, teacherid text DEFAULT NULL, yearid text DEFAULT NULL, classid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.coursesteachers SET year_id = $5, class_id = $6
        WHERE id = $1::citext AND school_id = $2::citext AND course_id = $3::citext AND teacher_id = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.coursesteachers_delete(id text DEFAULT NULL, schoolid text DEFAULT NULL, courseid text DEFAULT NULL, teacherid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.coursesteachers WHERE id = $1::citext AND school_id = $2::citext AND course_id = $3::citext AND teacher_id = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.denomination_select(id integer DEFAULT NULL)
RETURNS SETOF velveria.denomination LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.denomination
    WHERE id = $1
$$;

CREATE FUNCTION velveria.denomination_search(id integer DEFAULT NULL, relid integer DEFAULT NULL, denomination text DEFAULT NULL, sortorder integer DEFAULT NULL)
RETURNS SETOF velveria.denomination LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.denomination
    WHERE ($1 IS NULL OR id = $1)
      AND ($2 IS NULL OR relid = $2)
      AND ($3 IS NULL OR denomination LIKE $3::citext)
      AND ($4 IS NULL OR sortorder = $4)
$$;

CREATE FUNCTION velveria.denomination_insert(relid integer DEFAULT NULL, denomination text DEFAULT NULL, sortorder integer DEFAULT NULL)
RETURNS integer LANGUAGE sql AS $$
    INSERT INTO velveria.denomination (relid, denomination, sortorder) VALUES ($1, $2, $3)
    RETURNING id
$$;

CREATE FUNCTION velveria.denomination_update(id integer DEFAULT NULL, relid integer DEFAULT NULL, denomination text DEFAULT NULL, sortorder integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.denomination SET relid = $2, denomination = $3, sortorder = $4
        WHERE id = $1 RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.denomination_delete(id integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.denomination WHERE id = $1 RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.disciplines_select(schoolid text DEFAULT NULL, disciplineid text DEFAULT NULL)
RETURNS SETOF velveria.disciplines LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.disciplines
    WHERE schoolid = $1::citext AND disciplineid = $2::citext
$$;

CREATE FUNCTION velveria.disciplines_search(schoolid text DEFAULT NULL, disciplineid text DEFAULT NULL, discipline text DEFAULT NULL)
RETURNS SETOF velveria.disciplines LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.disciplines
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR disciplineid LIKE $2::citext)
      AND ($3 IS NULL OR discipline LIKE $3::citext)
$$;

CREATE FUNCTION velveria.disciplines_insert(schoolid text DEFAULT NULL, disciplineid text DEFAULT NULL, discipline text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.disciplines (schoolid, disciplineid, discipline) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.disciplines_update(schoolid text DEFAULT NULL, disciplineid text DEFAULT NULL, discipline text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.disciplines SET discipline = $3
        WHERE schoolid = $1::citext AND disciplineid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.disciplines_delete(schoolid text DEFAULT NULL, disciplineid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.disciplines WHERE schoolid = $1::citext AND disciplineid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.disciplinesubjects_select(schoolid text DEFAULT NULL, disciplineid text DEFAULT NULL, subjectid text DEFAULT NULL)
RETURNS SETOF velveria.disciplinesubjects LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.disciplinesubjects
    WHERE schoolid = $1::citext AND disciplineid = $2::citext AND subjectid = $3::citext
$$;

CREATE FUNCTION velveria.disciplinesubjects_search(schoolid text DEFAULT NULL, disciplineid text DEFAULT NULL, subjectid text DEFAULT NULL)
RETURNS SETOF velveria.disciplinesubjects LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.disciplinesubjects
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR disciplineid LIKE $2::citext)
      AND ($3 IS NULL OR subjectid LIKE $3::citext)
$$;

CREATE FUNCTION velveria.disciplinesubjects_insert(schoolid text DEFAULT NULL, disciplineid text DEFAULT NULL, subjectid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.disciplinesubjects (schoolid, disciplineid, subjectid) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.disciplinesubjects_update(schoolid text DEFAULT NULL, disciplineid text DEFAULT NULL, subjectid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.disciplinesubjects SET schoolid = schoolid
        WHERE schoolid = $1::citext AND disciplineid = $2::citext AND subjectid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.disciplinesubjects_delete(schoolid text DEFAULT NULL, disciplineid text DEFAULT NULL, subjectid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.disciplinesubjects WHERE schoolid = $1::citext AND disciplineid = $2::citext AND subjectid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.dormitory_select(dormid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.dormitory LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.dormitory
    WHERE dormid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.dormitory_search(dormid text DEFAULT NULL, schoolid text DEFAULT NULL, dormitory text DEFAULT NULL, housemaster text DEFAULT NULL, idformat text DEFAULT NULL)
RETURNS SETOF velveria.dormitory LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.dormitory
    WHERE ($1 IS NULL OR dormid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR dormitory LIKE $3::citext)
      AND ($4 IS NULL OR housemaster LIKE $4::citext)
      AND ($5 IS NULL OR idformat LIKE $5::citext)
$$;

CREATE FUNCTION velveria.dormitory_insert(dormid text DEFAULT NULL, schoolid text DEFAULT NULL, dormitory text DEFAULT NULL, housemaster text DEFAULT NULL, idformat text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.dormitory (dormid, schoolid, dormitory, housemaster, idformat) VALUES ($1, $2, $3, $4, $5) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.dormitory_update(dormid text DEFAULT NULL, schoolid text DEFAULT NULL, dormitory text DEFAULT NULL, housemaster text DEFAULT NULL, idformat text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.dormitory SET dormitory = $3, housemaster = $4, idformat = $5
        WHERE dormid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.dormitory_delete(dormid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.dormitory WHERE dormid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.eduprograms_select(schoolid text DEFAULT NULL, programid text DEFAULT NULL)
RETURNS SETOF velveria.eduprograms LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.eduprograms
    WHERE schoolid = $1::citext AND programid = $2::citext
$$;

CREATE FUNCTION velveria.eduprograms_search(schoolid text DEFAULT NULL, programid text DEFAULT NULL, programname text DEFAULT NULL, programcode text DEFAULT NULL, idformat text DEFAULT NULL)
RETURNS SETOF velveria.eduprograms LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.eduprograms
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR programid LIKE $2::citext)
      AND ($3 IS NULL OR programname LIKE $3::citext)
      AND ($4 IS NULL OR programcode LIKE $4::citext)
      AND ($5 IS NULL OR idformat LIKE $5::citext)
$$;

CREATE FUNCTION velveria.eduprograms_insert(schoolid text DEFAULT NULL, programid text DEFAULT NULL, programname text DEFAULT NULL, programcode text DEFAULT NULL, idformat text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.eduprograms (schoolid, programid, programname, programcode, idformat) VALUES ($1, $2, $3, $4, $5) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.eduprograms_update(schoolid text DEFAULT NULL, programid text DEFAULT NULL, programname text DEFAULT NULL, programcode text DEFAULT NULL, idformat text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.eduprograms SET programname = $3, programcode = $4, idformat = $5
        WHERE schoolid = $1::citext AND programid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.eduprograms_delete(schoolid text DEFAULT NULL, programid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.eduprograms WHERE schoolid = $1::citext AND programid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.emergencycontact_select(studentid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.emergencycontact LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.emergencycontact
    WHERE studentid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.emergencycontact_search(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, title text DEFAULT NULL, contactname text DEFAULT NULL, phone text DEFAULT NULL, email text DEFAULT NULL, countryid text DEFAULT NULL, notes text DEFAULT NULL)
RETURNS SETOF velveria.emergencycontact LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.emergencycontact
    WHERE ($1 IS NULL OR studentid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR title LIKE $3::citext)
      AND ($4 IS NULL OR contactname LIKE $4::citext)
      AND ($5 IS NULL OR phone LIKE $5::citext)
      AND ($6 IS NULL OR email LIKE $6::citext)
      AND ($7 IS NULL OR countryid LIKE $7::citext)
      AND ($8 IS NULL OR notes LIKE $8::citext)
$$;

CREATE FUNCTION velveria.emergencycontact_insert(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, title text DEFAULT NULL, contactname text DEFAULT NULL, phone text DEFAULT NULL, email text DEFAULT NULL, countryid text DEFAULT NULL, notes text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.emergencycontact (studentid, schoolid, title, contactname, phone, email, countryid, notes) VALUES ($1, $2, $3, $4, $5, $6, $7, $8) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.emergencycontact_update(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, title text DEFAULT NULL, contactname text DEFAULT NULL, phone text DEFAULT NULL, email text DEFAULT NULL, countryid text DEFAULT NULL, notes text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.emergencycontact SET title = $3, contactname = $4, phone = $5, email = $6, countryid = $7, notes = $8
        WHERE studentid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.emergencycontact_delete(studentid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.emergencycontact WHERE studentid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.exammarks_select(exammarksid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.exammarks LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.exammarks
    WHERE exammarksid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.exammarks_search(exammarksid text DEFAULT NULL, examtotalmark numeric DEFAULT NULL, schoolid text DEFAULT NULL, courseid text DEFAULT NULL, termid text DEFAULT NULL, examtypeid text DEFAULT NULL)
RETURNS SETOF velveria.exammarks LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.exammarks
    WHERE ($1 IS NULL OR exammarksid LIKE $1::citext)
      AND ($2 IS NULL OR examtotalmark = $2)
      AND ($3 IS NULL OR schoolid LIKE $3::citext)
      AND ($4 IS NULL OR courseid LIKE $4::citext)
      AND ($5 IS NULL OR termid LIKE $5::citext)
      AND ($6 IS NULL OR examtypeid LIKE $6::citext)
$$;

CREATE FUNCTION velveria.exammarks_insert(exammarksid text DEFAULT NULL, examtotalmark numeric DEFAULT NULL, schoolid text DEFAULT NULL, courseid text DEFAULT NULL, termid text DEFAULT NULL, examtypeid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.exammarks (exammarksid, examtotalmark, schoolid, courseid, termid, examtypeid) VALUES ($1, $2, $3, $4, $5, $6) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.exammarks_update(exammarksid text DEFAULT NULL, examtotalmark numeric DEFAULT NULL, schoolid text DEFAULT NULL, courseid text DEFAULT NULL, termid text DEFAULT NULL, examtypeid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.exammarks SET examtotalmark = $2, courseid = $4, termid = $5, examtypeid = $6
        WHERE exammarksid = $1::citext AND schoolid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.exammarks_delete(exammarksid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.exammarks WHERE exammarksid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.examtypes_select(examtypeid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.examtypes LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.examtypes
    WHERE examtypeid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.examtypes_search(examtypeid text DEFAULT NULL, examtype text DEFAULT NULL, schoolid text DEFAULT NULL, percentage numeric DEFAULT NULL, scoretypeid text DEFAULT NULL, classgroupid text DEFAULT NULL, sortindex integer DEFAULT NULL)
RETURNS SETOF velveria.examtypes LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.examtypes
    WHERE ($1 IS NULL OR examtypeid LIKE $1::citext)
      AND ($2 IS NULL OR examtype LIKE $2::citext)
      AND ($3 IS NULL OR schoolid LIKE $3::citext)
      AND ($4 IS NULL OR percentage = $4)
      AND ($5 IS NULL OR scoretypeid LIKE $5::citext)
      AND ($6 IS NULL OR classgroupid LIKE $6::citext)
      AND ($7 IS NULL OR sortindex = $7)
$$;

CREATE FUNCTION velveria.examtypes_insert(examtypeid text DEFAULT NULL, examtype text DEFAULT NULL, schoolid text DEFAULT NULL, percentage numeric DEFAULT NULL, scoretypeid text DEFAULT NULL, classgroupid text DEFAULT NULL, sortindex integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.examtypes (examtypeid, examtype, schoolid, percentage, scoretypeid, classgroupid, sortindex) VALUES ($1, $2, $3, $4, $5, $6, $7) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.examtypes_update(examtypeid text DEFAULT NULL, examtype text DEFAULT NULL, schoolid text DEFAULT NULL, percentage numeric DEFAULT NULL, scoretypeid text DEFAULT NULL, classgroupid text DEFAULT NULL, sortindex integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.examtypes SET examtype = $2, percentage = $4, scoretypeid = $5, classgroupid = $6, sortindex = $7
        WHERE examtypeid = $1::citext AND schoolid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.examtypes_delete(examtypeid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.examtypes WHERE examtypeid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.exemptions_select(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL)
RETURNS SETOF velveria.exemptions LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.exemptions
    WHERE schoolid = $1::citext AND studentid = $2::citext AND termid = $3::citext AND classid = $4::citext AND subjectid = $5::citext
$$;

CREATE FUNCTION velveria.exemptions_search(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL)
RETURNS SETOF velveria.exemptions LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.exemptions
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR studentid LIKE $2::citext)
      AND ($3 IS NULL OR termid LIKE $3::citext)
      AND ($4 IS NULL OR classid LIKE $4::citext)
      AND ($5 IS NULL OR subjectid LIKE $5::citext)
$$;

CREATE FUNCTION velveria.exemptions_insert(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.exemptions (schoolid, studentid, termid, classid, subjectid) VALUES ($1, $2, $3, $4, $5) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.exemptions_update(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.exemptions SET schoolid = schoolid
        WHERE schoolid = $1::citext AND studentid = $2::citext AND termid = $3::citext AND classid = $4::citext AND subjectid = $5::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.exemptions_delete(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, classid text DEFAULT NULL, subjectid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.exemptions WHERE schoolid = $1::citext AND studentid = $2::citext AND termid = $3::citext AND classid = $4::citext AND subjectid = $5::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.externalexams_select(examid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.externalexams LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.externalexams
    WHERE examid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.externalexams_search(examid text DEFAULT NULL, schoolid text DEFAULT NULL, examname text DEFAULT NULL, organisedby text DEFAULT NULL, notes text DEFAULT NULL)
RETURNS SETOF velveria.externalexams LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.externalexams
    WHERE ($1 IS NULL OR examid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR examname LIKE $3::citext)
      AND ($4 IS NULL OR organisedby LIKE $4::citext)
      AND ($5 IS NULL OR notes LIKE $5::citext)
$$;

CREATE FUNCTION velveria.externalexams_insert(examid text DEFAULT NULL, schoolid text DEFAULT NULL, examname text DEFAULT NULL, organisedby text DEFAULT NULL, notes text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.externalexams (examid, schoolid, examname, organisedby, notes) VALUES ($1, $2, $3, $4, $5) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.externalexams_update(examid text DEFAULT NULL, schoolid text DEFAULT NULL, examname text DEFAULT NULL, organisedby text DEFAULT NULL, notes text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.externalexams SET examname = $3, organisedby = $4, notes = $5
        WHERE examid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.externalexams_delete(examid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.externalexams WHERE examid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.feesitems_select(feesitemid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.feesitems LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.feesitems
    WHERE feesitemid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.feesitems_search(feesitemid text DEFAULT NULL, schoolid text DEFAULT NULL, itemname text DEFAULT NULL, descr text DEFAULT NULL, priority text DEFAULT NULL)
RETURNS SETOF velveria.feesitems LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.feesitems
    WHERE ($1 IS NULL OR feesitemid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR itemname LIKE $3::citext)
      AND ($4 IS NULL OR descr LIKE $4::citext)
      AND ($5 IS NULL OR priority LIKE $5::citext)
$$;

CREATE FUNCTION velveria.feesitems_insert(feesitemid text DEFAULT NULL, schoolid text DEFAULT NULL, itemname text DEFAULT NULL, descr text DEFAULT NULL, priority text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.feesitems (feesitemid, schoolid, itemname, descr, priority) VALUES ($1, $2, $3, $4, $5) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.feesitems_update(feesitemid text DEFAULT NULL, schoolid text DEFAULT NULL, itemname text DEFAULT NULL, descr text DEFAULT NULL, priority text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.feesitems SET itemname = $3, descr = $4, priority = $5
        WHERE feesitemid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.feesitems_delete(feesitemid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.feesitems WHERE feesitemid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.feessetup_select(feesid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, classid text DEFAULT NULL, boarding boolean DEFAULT NULL)
RETURNS SETOF velveria.feessetup LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.feessetup
    WHERE feesid = $1::citext AND schoolid = $2::citext AND termid = $3::citext AND classid = $4::citext AND boarding = $5
$$;

CREATE FUNCTION velveria.feessetup_search(feesid text DEFAULT NULL, schoolid text DEFAULT NULL, feesitemid text DEFAULT NULL, termid text DEFAULT NULL, classid text DEFAULT NULL, boarding boolean DEFAULT NULL, amount double precision DEFAULT NULL)
RETURNS SETOF velveria.feessetup LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.feessetup
    WHERE ($1 IS NULL OR feesid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR feesitemid LIKE $3::citext)
      AND ($4 IS NULL OR termid LIKE $4::citext)
      AND ($5 IS NULL OR classid LIKE $5::citext)
      AND ($6 IS NULL OR boarding = $6)
      AND ($7 IS NULL OR amount = $7)
$$;

CREATE FUNCTION velveria.feessetup_insert(feesid text DEFAULT NULL, schoolid text DEFAULT NULL, feesitemid text DEFAULT NULL, termid text DEFAULT NULL, classid text DEFAULT NULL, boarding boolean DEFAULT NULL, amount double precision DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.feessetup (feesid, schoolid, feesitemid, termid, classid, boarding, amount) VALUES ($1, $2, $3, $4, $5, $6, $7) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.feessetup_update(feesid text DEFAULT NULL, schoolid text DEFAULT NULL, feesitemid text DEFAULT NULL, termid text DEFAULT NULL, classid text DEFAULT NULL, boarding boolean DEFAULT NULL, amount double precision DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.feessetup SET feesitemid = $3, amount = $7
        WHERE feesid = $1::citext AND schoolid = $2::citext AND termid = $4::citext AND classid = $5::citext AND boarding = $6 RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.feessetup_delete(feesid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, classid text DEFAULT NULL, boarding boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.feessetup WHERE feesid = $1::citext AND schoolid = $2::citext AND termid = $3::citext AND classid = $4::citext AND boarding = $5 RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.fundincometypes_select(typeid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.fundincometypes LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.fundincometypes
    WHERE typeid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.fundincometypes_search(typeid text DEFAULT NULL, schoolid text DEFAULT NULL, type text DEFAULT NULL)
RETURNS SETOF velveria.fundincometypes LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.fundincometypes
    WHERE ($1 IS NULL OR typeid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR type LIKE $3::citext)
$$;

CREATE FUNCTION velveria.fundincometypes_insert(typeid text DEFAULT NULL, schoolid text DEFAULT NULL, type text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.fundincometypes (typeid, schoolid, type) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.fundincometypes_update(typeid text DEFAULT NULL, schoolid text DEFAULT NULL, type text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.fundincometypes SET type = $3
        WHERE typeid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.fundincometypes_delete(typeid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.fundincometypes WHERE typeid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.funditems_select(feesitemid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.funditems LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.funditems
    WHERE feesitemid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.funditems_search(feesitemid text DEFAULT NULL, schoolid text DEFAULT NULL, itemname text DEFAULT NULL, descr text DEFAULT NULL, priority text DEFAULT NULL)
RETURNS SETOF velveria.funditems LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.funditems
    WHERE ($1 IS NULL OR feesitemid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR itemname LIKE $3::citext)
      AND ($4 IS NULL OR descr LIKE $4::citext)
      AND ($5 IS NULL OR priority LIKE $5::citext)
$$;

CREATE FUNCTION velveria.funditems_insert(feesitemid text DEFAULT NULL, schoolid text DEFAULT NULL, itemname text DEFAULT NULL, descr text DEFAULT NULL, priority text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.funditems (feesitemid, schoolid, itemname, descr, priority) VALUES ($1, $2, $3, $4, $5) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.funditems_update(feesitemid text DEFAULT NULL, schoolid text DEFAULT NULL, itemname text DEFAULT NULL, descr text DEFAULT NULL, priority text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.funditems SET itemname = $3, descr = $4, priority = $5
        WHERE feesitemid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.funditems_delete(feesitemid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.funditems WHERE feesitemid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.fundsetup_select(fundid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, feesitemid text DEFAULT NULL)
RETURNS SETOF velveria.fundsetup LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.fundsetup
    WHERE fundid = $1::citext AND schoolid = $2::citext AND termid = $3::citext AND feesitemid = $4::citext
$$;

CREATE FUNCTION velveria.fundsetup_search(fundid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, feesitemid text DEFAULT NULL, amount double precision DEFAULT NULL)
RETURNS SETOF velveria.fundsetup LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.fundsetup
    WHERE ($1 IS NULL OR fundid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR termid LIKE $3::citext)
      AND ($4 IS NULL OR feesitemid LIKE $4::citext)
      AND ($5 IS NULL OR amount = $5)
$$;

CREATE FUNCTION velveria.fundsetup_insert(fundid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, feesitemid text DEFAULT NULL, amount double precision DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.fundsetup (fundid, schoolid, termid, feesitemid, amount) VALUES ($1, $2, $3, $4, $5) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.fundsetup_update(fundid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, feesitemid text DEFAULT NULL, amount double precision DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.fundsetup SET amount = $5
        WHERE fundid = $1::citext AND schoolid = $2::citext AND termid = $3::citext AND feesitemid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.fundsetup_delete(fundid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL, feesitemid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.fundsetup WHERE fundid = $1::citext AND schoolid = $2::citext AND termid = $3::citext AND feesitemid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.fundtitle_select(schoolid text DEFAULT NULL)
RETURNS SETOF velveria.fundtitle LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.fundtitle
    WHERE schoolid = $1::citext
$$;

CREATE FUNCTION velveria.fundtitle_search(schoolid text DEFAULT NULL, title text DEFAULT NULL)
RETURNS SETOF velveria.fundtitle LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.fundtitle
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR title LIKE $2::citext)
$$;

CREATE FUNCTION velveria.fundtitle_insert(schoolid text DEFAULT NULL, title text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.fundtitle (schoolid, title) VALUES ($1, $2) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.fundtitle_update(schoolid text DEFAULT NULL, title text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.fundtitle SET title = $2
        WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.fundtitle_delete(schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.fundtitle WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.genaudit_select(auditid text DEFAULT NULL)
RETURNS SETOF velveria.genaudit LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.genaudit
    WHERE auditid = $1::citext
$$;

CREATE FUNCTION velveria.genaudit_search(auditid text DEFAULT NULL, effectedby text DEFAULT NULL, fieldaffect text DEFAULT NULL, action text DEFAULT NULL, actiondetails text DEFAULT NULL, effecteddate timestamp DEFAULT NULL)
RETURNS SETOF velveria.genaudit LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.genaudit
    WHERE ($1 IS NULL OR auditid LIKE $1::citext)
      AND ($2 IS NULL OR effectedby LIKE $2::citext)
      AND ($3 IS NULL OR fieldaffect LIKE $3::citext)
      AND ($4 IS NULL OR action LIKE $4::citext)
      AND ($5 IS NULL OR actiondetails LIKE $5::citext)
      AND ($6 IS NULL OR effecteddate = $6)
$$;

CREATE FUNCTION velveria.genaudit_insert(auditid text DEFAULT NULL, effectedby text DEFAULT NULL, fieldaffect text DEFAULT NULL, action text DEFAULT NULL, actiondetails text DEFAULT NULL, effecteddate timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.genaudit (auditid, effectedby, fieldaffect, action, actiondetails, effecteddate) VALUES ($1, $2, $3, $4, $5, $6) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.genaudit_update(auditid text DEFAULT NULL, effectedby text DEFAULT NULL, fieldaffect text DEFAULT NULL, action text DEFAULT NULL, actiondetails text DEFAULT NULL, effecteddate timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.genaudit SET effectedby = $2, fieldaffect = $3, action = $4, actiondetails = $5, effecteddate = $6
        WHERE auditid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.genaudit_delete(auditid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.genaudit WHERE auditid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.genexammarks_select(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, examid text DEFAULT NULL)
RETURNS SETOF velveria.genexammarks LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.genexammarks
    WHERE schoolid = $1::citext AND studentid = $2::citext AND termid = $3::citext AND examid = $4::citext
$$;

CREATE FUNCTION velveria.genexammarks_search(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, examid text DEFAULT NULL, classid text DEFAULT NULL, marks double precision DEFAULT NULL, classposition text DEFAULT NULL, levelposition text DEFAULT NULL)
RETURNS SETOF velveria.genexammarks LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.genexammarks
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR studentid LIKE $2::citext)
      AND ($3 IS NULL OR termid LIKE $3::citext)
      AND ($4 IS NULL OR examid LIKE $4::citext)
      AND ($5 IS NULL OR classid LIKE $5::citext)
      AND ($6 IS NULL OR marks = $6)
      AND ($7 IS NULL OR classposition LIKE $7::citext)
      AND ($8 IS NULL OR levelposition LIKE $8::citext)
$$;

CREATE FUNCTION velveria.genexammarks_insert(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, examid text DEFAULT NULL, classid text DEFAULT NULL, marks double precision DEFAULT NULL, classposition text DEFAULT NULL, levelposition text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.genexammarks (schoolid, studentid, termid, examid, classid, marks, classposition, levelposition) VALUES ($1, $2, $3, $4, $5, $6, $7, $8) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.genexammarks_update(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, examid text DEFAULT NULL, classid text DEFAULT NULL, marks double precision DEFAULT NULL, classposition text DEFAULT NULL, levelposition text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.genexammarks SET classid = $5, marks = $6, classposition = $7, levelposition = $8
        WHERE schoolid = $1::citext AND studentid = $2::citext AND termid = $3::citext AND examid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.genexammarks_delete(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, examid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.genexammarks WHERE schoolid = $1::citext AND studentid = $2::citext AND termid = $3::citext AND examid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.genexamsetup_select(schoolid text DEFAULT NULL, examid text DEFAULT NULL)
RETURNS SETOF velveria.genexamsetup LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.genexamsetup
    WHERE schoolid = $1::citext AND examid = $2::citext
$$;

CREATE FUNCTION velveria.genexamsetup_search(schoolid text DEFAULT NULL, examid text DEFAULT NULL, termid text DEFAULT NULL, examname text DEFAULT NULL, totalmarks double precision DEFAULT NULL, ontermreport boolean DEFAULT NULL)
RETURNS SETOF velveria.genexamsetup LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.genexamsetup
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR examid LIKE $2::citext)
      AND ($3 IS NULL OR termid LIKE $3::citext)
      AND ($4 IS NULL OR examname LIKE $4::citext)
      AND ($5 IS NULL OR totalmarks = $5)
      AND ($6 IS NULL OR ontermreport = $6)
$$;

CREATE FUNCTION velveria.genexamsetup_insert(schoolid text DEFAULT NULL, examid text DEFAULT NULL, termid text DEFAULT NULL, examname text DEFAULT NULL, totalmarks double precision DEFAULT NULL, ontermreport boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.genexamsetup (schoolid, examid, termid, examname, totalmarks, ontermreport) VALUES ($1, $2, $3, $4, $5, $6) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.genexamsetup_update(schoolid text DEFAULT NULL, examid text DEFAULT NULL, termid text DEFAULT NULL, examname text DEFAULT NULL, totalmarks double precision DEFAULT NULL, ontermreport boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.genexamsetup SET termid = $3, examname = $4, totalmarks = $5, ontermreport = $6
        WHERE schoolid = $1::citext AND examid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.genexamsetup_delete(schoolid text DEFAULT NULL, examid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.genexamsetup WHERE schoolid = $1::citext AND examid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.genexamtitle_select(schoolid text DEFAULT NULL)
RETURNS SETOF velveria.genexamtitle LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.genexamtitle
    WHERE schoolid = $1::citext
$$;

CREATE FUNCTION velveria.genexamtitle_search(schoolid text DEFAULT NULL, reporttitle text DEFAULT NULL)
RETURNS SETOF velveria.genexamtitle LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.genexamtitle
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR reporttitle LIKE $2::citext)
$$;

CREATE FUNCTION velveria.genexamtitle_insert(schoolid text DEFAULT NULL, reporttitle text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.genexamtitle (schoolid, reporttitle) VALUES ($1, $2) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.genexamtitle_update(schoolid text DEFAULT NULL, reporttitle text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.genexamtitle SET reporttitle = $2
        WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.genexamtitle_delete(schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.genexamtitle WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.grades_select(gradeid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.grades LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.grades
    WHERE gradeid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.grades_search(gradeid text DEFAULT NULL, courseid text DEFAULT NULL, studentid text DEFAULT NULL, classid text DEFAULT NULL, academicyearid text DEFAULT NULL, termid text DEFAULT NULL, schoolid text DEFAULT NULL, totalmark numeric DEFAULT NULL, grade text DEFAULT NULL)
RETURNS SETOF velveria.grades LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.grades
    WHERE ($1 IS NULL OR gradeid LIKE $1::citext)
      AND ($2 IS NULL OR courseid LIKE $2::citext)
      AND ($3 IS NULL OR studentid LIKE $3::citext)
      AND ($4 IS NULL OR classid LIKE $4::citext)
      AND ($5 IS NULL OR academicyearid LIKE $5::citext)
      AND ($6 IS NULL OR termid LIKE $6::citext)
      AND ($7 IS NULL OR schoolid LIKE $7::citext)
      AND ($8 IS NULL OR totalmark = $8)
      AND ($9 IS NULL OR grade LIKE $9::citext)
$$;

CREATE FUNCTION velveria.grades_insert(gradeid text DEFAULT NULL, courseid text DEFAULT NULL, studentid text DEFAULT NULL, classid text DEFAULT NULL, academicyearid text DEFAULT NULL, termid text DEFAULT NULL, schoolid text DEFAULT NULL, totalmark numeric DEFAULT NULL, grade text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.grades (gradeid, courseid, studentid, classid, academicyearid, termid, schoolid, totalmark, grade) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.grades_update(gradeid text DEFAULT NULL, courseid text DEFAULT NULL, studentid text DEFAULT NULL, classid text DEFAULT NULL, academicyearid text DEFAULT NULL, termid text DEFAULT NULL, schoolid text DEFAULT NULL, totalmark numeric DEFAULT NULL, grade text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.grades SET courseid = $2, studentid = $3, classid = $4, academicyearid = $5, termid = $6, totalmark = $8, grade = $9
        WHERE gradeid = $1::citext AND schoolid = $7::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.grades_delete(gradeid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.grades WHERE gradeid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.gradingsystem_select(gradeid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.gradingsystem LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.gradingsystem
    WHERE gradeid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.gradingsystem_search(gradeid text DEFAULT NULL, schoolid text DEFAULT NULL, marksfrom numeric DEFAULT NULL, marksto numeric DEFAULT NULL, grade text DEFAULT NULL, points smallint DEFAULT NULL, remark text DEFAULT NULL, classgroupid text DEFAULT NULL)
RETURNS SETOF velveria.gradingsystem LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.gradingsystem
    WHERE ($1 IS NULL OR gradeid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR marksfrom = $3)
      AND ($4 IS NULL OR marksto = $4)
      AND ($5 IS NULL OR grade LIKE $5::citext)
      AND ($6 IS NULL OR points = $6)
      AND ($7 IS NULL OR remark LIKE $7::citext)
      AND ($8 IS NULL OR classgroupid LIKE $8::citext)
$$;

CREATE FUNCTION velveria.gradingsystem_insert(gradeid text DEFAULT NULL, schoolid text DEFAULT NULL, marksfrom numeric DEFAULT NULL, marksto numeric DEFAULT NULL, grade text DEFAULT NULL, points smallint DEFAULT NULL, remark text DEFAULT NULL, classgroupid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.gradingsystem (gradeid, schoolid, marksfrom, marksto, grade, points, remark, classgroupid) VALUES ($1, $2, $3, $4, $5, $6, $7, $8) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.gradingsystem_update(gradeid text DEFAULT NULL, schoolid text DEFAULT NULL, marksfrom numeric DEFAULT NULL, marksto numeric DEFAULT NULL, grade text DEFAULT NULL, points smallint DEFAULT NULL, remark text DEFAULT NULL, classgroupid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.gradingsystem SET marksfrom = $3, marksto = $4, grade = $5, points = $6, remark = $7, classgroupid = $8
        WHERE gradeid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.gradingsystem_delete(gradeid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.gradingsystem WHERE gradeid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.idformat_select(idtype text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.idformat LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.idformat
    WHERE idtype = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.idformat_search(idtype text DEFAULT NULL, schoolid text DEFAULT NULL, idformat text DEFAULT NULL, idlength integer DEFAULT NULL)
RETURNS SETOF velveria.idformat LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.idformat
    WHERE ($1 IS NULL OR idtype LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR idformat LIKE $3::citext)
      AND ($4 IS NULL OR idlength = $4)
$$;

CREATE FUNCTION velveria.idformat_insert(idtype text DEFAULT NULL, schoolid text DEFAULT NULL, idformat text DEFAULT NULL, idlength integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.idformat (idtype, schoolid, idformat, idlength) VALUES ($1, $2, $3, $4) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.idformat_update(idtype text DEFAULT NULL, schoolid text DEFAULT NULL, idformat text DEFAULT NULL, idlength integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.idformat SET idformat = $3, idlength = $4
        WHERE idtype = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.idformat_delete(idtype text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.idformat WHERE idtype = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.importsetup_select(schoolid text DEFAULT NULL, tablename text DEFAULT NULL)
RETURNS SETOF velveria.importsetup LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.importsetup
    WHERE schoolid = $1::citext AND tablename = $2::citext
$$;

CREATE FUNCTION velveria.importsetup_search(schoolid text DEFAULT NULL, tablename text DEFAULT NULL, columns text DEFAULT NULL)
RETURNS SETOF velveria.importsetup LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.importsetup
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR tablename LIKE $2::citext)
      AND ($3 IS NULL OR columns LIKE $3::citext)
$$;

CREATE FUNCTION velveria.importsetup_insert(schoolid text DEFAULT NULL, tablename text DEFAULT NULL, columns text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.importsetup (schoolid, tablename, columns) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.importsetup_update(schoolid text DEFAULT NULL, tablename text DEFAULT NULL, columns text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.importsetup SET columns = $3
        WHERE schoolid = $1::citext AND tablename = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.importsetup_delete(schoolid text DEFAULT NULL, tablename text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.importsetup WHERE schoolid = $1::citext AND tablename = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.language_select(languageid text DEFAULT NULL)
RETURNS SETOF velveria.language LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.language
    WHERE languageid = $1::citext
$$;

CREATE FUNCTION velveria.language_search(languageid text DEFAULT NULL, language text DEFAULT NULL)
RETURNS SETOF velveria.language LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.language
    WHERE ($1 IS NULL OR languageid LIKE $1::citext)
      AND ($2 IS NULL OR language LIKE $2::citext)
$$;

CREATE FUNCTION velveria.language_insert(languageid text DEFAULT NULL, language text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.language (languageid, language) VALUES ($1, $2) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.language_update(languageid text DEFAULT NULL, language text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.language SET language = $2
        WHERE languageid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.language_delete(languageid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.language WHERE languageid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.levels_select(levelid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.levels LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.levels
    WHERE levelid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.levels_search(levelname text DEFAULT NULL, levelid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.levels LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.levels
    WHERE ($1 IS NULL OR levelname LIKE $1::citext)
      AND ($2 IS NULL OR levelid LIKE $2::citext)
      AND ($3 IS NULL OR schoolid LIKE $3::citext)
$$;

CREATE FUNCTION velveria.levels_insert(levelname text DEFAULT NULL, levelid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.levels (levelname, levelid, schoolid) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.levels_update(levelname text DEFAULT NULL, levelid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.levels SET levelname = $1
        WHERE levelid = $2::citext AND schoolid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.levels_delete(levelid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.levels WHERE levelid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.lic_select(id integer DEFAULT NULL)
RETURNS SETOF velveria.lic LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.lic
    WHERE id = $1
$$;

CREATE FUNCTION velveria.lic_search(id integer DEFAULT NULL, regname text DEFAULT NULL, lictype text DEFAULT NULL, timetype text DEFAULT NULL, "time" integer DEFAULT NULL, timpdata text DEFAULT NULL, fsetdata text DEFAULT NULL)
RETURNS SETOF velveria.lic LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.lic
    WHERE ($1 IS NULL OR id = $1)
      AND ($2 IS NULL OR regname LIKE $2::citext)
      AND ($3 IS NULL OR lictype LIKE $3::citext)
      AND ($4 IS NULL OR timetype LIKE $4::citext)
      AND ($5 IS NULL OR "time" = $5)
      AND ($6 IS NULL OR timpdata LIKE $6::citext)
      AND ($7 IS NULL OR fsetdata LIKE $7::citext)
$$;

CREATE FUNCTION velveria.lic_insert(id integer DEFAULT NULL, regname text DEFAULT NULL, lictype text DEFAULT NULL, timetype text DEFAULT NULL, "time" integer DEFAULT NULL, timpdata text DEFAULT NULL, fsetdata text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.lic (id, regname, lictype, timetype, "time", timpdata, fsetdata) VALUES ($1, $2, $3, $4, $5, $6, $7) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.lic_update(id integer DEFAULT NULL, regname text DEFAULT NULL, lictype text DEFAULT NULL, timetype text DEFAULT NULL, "time" integer DEFAULT NULL, timpdata text DEFAULT NULL, fsetdata text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.lic SET regname = $2, lictype = $3, timetype = $4, "time" = $5, timpdata = $6, fsetdata = $7
        WHERE id = $1 RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.lic_delete(id integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.lic WHERE id = $1 RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.logitems_select(eventid integer DEFAULT NULL)
RETURNS SETOF velveria.logitems LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.logitems
    WHERE eventid = $1
$$;

CREATE FUNCTION velveria.logitems_search(eventid integer DEFAULT NULL, logdatetime timestamp DEFAULT NULL, source text DEFAULT NULL, message text DEFAULT NULL, form text DEFAULT NULL, querystring text DEFAULT NULL, targetsite text DEFAULT NULL, stacktrace text DEFAULT NULL, referer text DEFAULT NULL)
RETURNS SETOF velveria.logitems LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.logitems
    WHERE ($1 IS NULL OR eventid = $1)
      AND ($2 IS NULL OR logdatetime = $2)
      AND ($3 IS NULL OR source LIKE $3::citext)
      AND ($4 IS NULL OR message LIKE $4::citext)
      AND ($5 IS NULL OR form LIKE $5::citext)
      AND ($6 IS NULL OR querystring LIKE $6::citext)
      AND ($7 IS NULL OR targetsite LIKE $7::citext)
      AND ($8 IS NULL OR stacktrace LIKE $8::citext)
      AND ($9 IS NULL OR referer LIKE $9::citext)
$$;

CREATE FUNCTION velveria.logitems_insert(logdatetime timestamp DEFAULT NULL, source text DEFAULT NULL, message text DEFAULT NULL, form text DEFAULT NULL, querystring text DEFAULT NULL, targetsite text DEFAULT NULL, stacktrace text DEFAULT NULL, referer text DEFAULT NULL)
RETURNS integer LANGUAGE sql AS $$
    INSERT INTO velveria.logitems (logdatetime, source, message, form, querystring, targetsite, stacktrace, referer) VALUES ($1, $2, $3, $4, $5, $6, $7, $8)
    RETURNING eventid
$$;

CREATE FUNCTION velveria.logitems_update(eventid integer DEFAULT NULL, logdatetime timestamp DEFAULT NULL, source text DEFAULT NULL, message text DEFAULT NULL, form text DEFAULT NULL, querystring text DEFAULT NULL, targetsite text DEFAULT NULL, stacktrace text DEFAULT NULL, referer text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.logitems SET logdatetime = $2, source = $3, message = $4, form = $5, querystring = $6, targetsite = $7, stacktrace = $8, referer = $9
        WHERE eventid = $1 RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.logitems_delete(eventid integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.logitems WHERE eventid = $1 RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.nexttermbegins_select(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF velveria.nexttermbegins LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.nexttermbegins
    WHERE schoolid = $1::citext AND termid = $2::citext
$$;

CREATE FUNCTION velveria.nexttermbegins_search(schoolid text DEFAULT NULL, termid text DEFAULT NULL, begindate timestamp DEFAULT NULL)
RETURNS SETOF velveria.nexttermbegins LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.nexttermbegins
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR termid LIKE $2::citext)
      AND ($3 IS NULL OR begindate = $3)
$$;

CREATE FUNCTION velveria.nexttermbegins_insert(schoolid text DEFAULT NULL, termid text DEFAULT NULL, begindate timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.nexttermbegins (schoolid, termid, begindate) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.nexttermbegins_update(schoolid text DEFAULT NULL, termid text DEFAULT NULL, begindate timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.nexttermbegins SET begindate = $3
        WHERE schoolid = $1::citext AND termid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.nexttermbegins_delete(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.nexttermbegins WHERE schoolid = $1::citext AND termid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.optcomponents_select(compid text DEFAULT NULL)
RETURNS SETOF velveria.optcomponents LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.optcomponents
    WHERE compid = $1::citext
$$;

CREATE FUNCTION velveria.optcomponents_search(compid text DEFAULT NULL, component text DEFAULT NULL)
RETURNS SETOF velveria.optcomponents LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.optcomponents
    WHERE ($1 IS NULL OR compid LIKE $1::citext)
      AND ($2 IS NULL OR component LIKE $2::citext)
$$;

CREATE FUNCTION velveria.optcomponents_insert(compid text DEFAULT NULL, component text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.optcomponents (compid, component) VALUES ($1, $2) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.optcomponents_update(compid text DEFAULT NULL, component text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.optcomponents SET component = $2
        WHERE compid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.optcomponents_delete(compid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.optcomponents WHERE compid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.optcompsetup_select(schoolid text DEFAULT NULL, compid text DEFAULT NULL)
RETURNS SETOF velveria.optcompsetup LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.optcompsetup
    WHERE schoolid = $1::citext AND compid = $2::citext
$$;

CREATE FUNCTION velveria.optcompsetup_search(schoolid text DEFAULT NULL, compid text DEFAULT NULL, enabled boolean DEFAULT NULL)
RETURNS SETOF velveria.optcompsetup LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.optcompsetup
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR compid LIKE $2::citext)
      AND ($3 IS NULL OR enabled = $3)
$$;

CREATE FUNCTION velveria.optcompsetup_insert(schoolid text DEFAULT NULL, compid text DEFAULT NULL, enabled boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.optcompsetup (schoolid, compid, enabled) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.optcompsetup_update(schoolid text DEFAULT NULL, compid text DEFAULT NULL, enabled boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.optcompsetup SET enabled = $3
        WHERE schoolid = $1::citext AND compid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.optcompsetup_delete(schoolid text DEFAULT NULL, compid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.optcompsetup WHERE schoolid = $1::citext AND compid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.overalllevelsummary_select(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF velveria.overalllevelsummary LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.overalllevelsummary
    WHERE schoolid = $1::citext AND studentid = $2::citext AND termid = $3::citext
$$;

CREATE FUNCTION velveria.overalllevelsummary_search(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, classid text DEFAULT NULL, totalmarks double precision DEFAULT NULL, overallclasspos text DEFAULT NULL, overalllevelpos text DEFAULT NULL, catid text DEFAULT NULL)
RETURNS SETOF velveria.overalllevelsummary LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.overalllevelsummary
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR studentid LIKE $2::citext)
      AND ($3 IS NULL OR termid LIKE $3::citext)
      AND ($4 IS NULL OR classid LIKE $4::citext)
      AND ($5 IS NULL OR totalmarks = $5)
      AND ($6 IS NULL OR overallclasspos LIKE $6::citext)
      AND ($7 IS NULL OR overalllevelpos LIKE $7::citext)
      AND ($8 IS NULL OR catid LIKE $8::citext)
$$;

CREATE FUNCTION velveria.overalllevelsummary_insert(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, classid text DEFAULT NULL, totalmarks double precision DEFAULT NULL, overallclasspos text DEFAULT NULL, overalllevelpos text DEFAULT NULL, catid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.overalllevelsummary (schoolid, studentid, termid, classid, totalmarks, overallclasspos, overalllevelpos, catid) VALUES ($1, $2, $3, $4, $5, $6, $7, $8) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.overalllevelsummary_update(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, classid text DEFAULT NULL, totalmarks double precision DEFAULT NULL, overallclasspos text DEFAULT NULL, overalllevelpos text DEFAULT NULL, catid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.overalllevelsummary SET classid = $4, totalmarks = $5, overallclasspos = $6, overalllevelpos = $7, catid = $8
        WHERE schoolid = $1::citext AND studentid = $2::citext AND termid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.overalllevelsummary_delete(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.overalllevelsummary WHERE schoolid = $1::citext AND studentid = $2::citext AND termid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.parentchildren_select(schoolid text DEFAULT NULL, parentuserid text DEFAULT NULL, studentid text DEFAULT NULL)
RETURNS SETOF velveria.parentchildren LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.parentchildren
    WHERE schoolid = $1::citext AND parentuserid = $2::citext AND studentid = $3::citext
$$;

CREATE FUNCTION velveria.parentchildren_search(schoolid text DEFAULT NULL, parentuserid text DEFAULT NULL, studentid text DEFAULT NULL, assigneddate timestamp DEFAULT NULL)
RETURNS SETOF velveria.parentchildren LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.parentchildren
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR parentuserid LIKE $2::citext)
      AND ($3 IS NULL OR studentid LIKE $3::citext)
      AND ($4 IS NULL OR assigneddate = $4)
$$;

CREATE FUNCTION velveria.parentchildren_insert(schoolid text DEFAULT NULL, parentuserid text DEFAULT NULL, studentid text DEFAULT NULL, assigneddate timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.parentchildren (schoolid, parentuserid, studentid, assigneddate) VALUES ($1, $2, $3, $4) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.parentchildren_update(schoolid text DEFAULT NULL, parentuserid text DEFAULT NULL, studentid text DEFAULT NULL, assigneddate timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.parentchildren SET assigneddate = $4
        WHERE schoolid = $1::citext AND parentuserid = $2::citext AND studentid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.parentchildren_delete(schoolid text DEFAULT NULL, parentuserid text DEFAULT NULL, studentid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.parentchildren WHERE schoolid = $1::citext AND parentuserid = $2::citext AND studentid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.paymenttypes_select(typeid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.paymenttypes LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.paymenttypes
    WHERE typeid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.paymenttypes_search(typeid text DEFAULT NULL, schoolid text DEFAULT NULL, type text DEFAULT NULL)
RETURNS SETOF velveria.paymenttypes LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.paymenttypes
    WHERE ($1 IS NULL OR typeid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR type LIKE $3::citext)
$$;

CREATE FUNCTION velveria.paymenttypes_insert(typeid text DEFAULT NULL, schoolid text DEFAULT NULL, type text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.paymenttypes (typeid, schoolid, type) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.paymenttypes_update(typeid text DEFAULT NULL, schoolid text DEFAULT NULL, type text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.paymenttypes SET type = $3
        WHERE typeid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.paymenttypes_delete(typeid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.paymenttypes WHERE typeid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.permitsetup_select(schoolid text DEFAULT NULL)
RETURNS SETOF velveria.permitsetup LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.permitsetup
    WHERE schoolid = $1::citext
$$;

CREATE FUNCTION velveria.permitsetup_search(schoolid text DEFAULT NULL, percentage numeric DEFAULT NULL, expiry timestamp DEFAULT NULL)
RETURNS SETOF velveria.permitsetup LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.permitsetup
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR percentage = $2)
      AND ($3 IS NULL OR expiry = $3)
$$;

CREATE FUNCTION velveria.permitsetup_insert(schoolid text DEFAULT NULL, percentage numeric DEFAULT NULL, expiry timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.permitsetup (schoolid, percentage, expiry) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.permitsetup_update(schoolid text DEFAULT NULL, percentage numeric DEFAULT NULL, expiry timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.permitsetup SET percentage = $2, expiry = $3
        WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.permitsetup_delete(schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.permitsetup WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.prevterm_select(schoolid text DEFAULT NULL)
RETURNS SETOF velveria.prevterm LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.prevterm
    WHERE schoolid = $1::citext
$$;

CREATE FUNCTION velveria.prevterm_search(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF velveria.prevterm LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.prevterm
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR termid LIKE $2::citext)
$$;

CREATE FUNCTION velveria.prevterm_insert(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.prevterm (schoolid, termid) VALUES ($1, $2) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.prevterm_update(schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.prevterm SET termid = $2
        WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.prevterm_delete(schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.prevterm WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.profiles_select(profileid text DEFAULT NULL)
RETURNS SETOF velveria.profiles LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.profiles
    WHERE profileid = $1::citext
$$;

CREATE FUNCTION velveria.profiles_search(profileid text DEFAULT NULL, desiredname text DEFAULT NULL, linkpath text DEFAULT NULL, seenbyadmin boolean DEFAULT NULL)
RETURNS SETOF velveria.profiles LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.profiles
    WHERE ($1 IS NULL OR profileid LIKE $1::citext)
      AND ($2 IS NULL OR desiredname LIKE $2::citext)
      AND ($3 IS NULL OR linkpath LIKE $3::citext)
      AND ($4 IS NULL OR seenbyadmin = $4)
$$;

CREATE FUNCTION velveria.profiles_insert(profileid text DEFAULT NULL, desiredname text DEFAULT NULL, linkpath text DEFAULT NULL, seenbyadmin boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.profiles (profileid, desiredname, linkpath, seenbyadmin) VALUES ($1, $2, $3, $4) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.profiles_update(profileid text DEFAULT NULL, desiredname text DEFAULT NULL, linkpath text DEFAULT NULL, seenbyadmin boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.profiles SET desiredname = $2, linkpath = $3, seenbyadmin = $4
        WHERE profileid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.profiles_delete(profileid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.profiles WHERE profileid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.reciepttemplates_select(id text DEFAULT NULL)
RETURNS SETOF velveria.reciepttemplates LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.reciepttemplates
    WHERE id = $1::citext
$$;

CREATE FUNCTION velveria.reciepttemplates_search(id text DEFAULT NULL, name text DEFAULT NULL, path text DEFAULT NULL, itemizedpath text DEFAULT NULL, previewpic bytea DEFAULT NULL, itemizepreviewdpic bytea DEFAULT NULL, contenttype text DEFAULT NULL, itemizedcontenttype text DEFAULT NULL, dimension text DEFAULT NULL, notes text DEFAULT NULL, forfees boolean DEFAULT NULL)
RETURNS SETOF velveria.reciepttemplates LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.reciepttemplates
    WHERE ($1 IS NULL OR id LIKE $1::citext)
      AND ($2 IS NULL OR name LIKE $2::citext)
      AND ($3 IS NULL OR path LIKE $3::citext)
      AND ($4 IS NULL OR itemizedpath LIKE $4::citext)
      AND ($5 IS NULL OR previewpic = $5)
      AND ($6 IS NULL OR itemizepreviewdpic = $6)
      AND ($7 IS NULL OR contenttype LIKE $7::citext)
      AND ($8 IS NULL OR itemizedcontenttype LIKE $8::citext)
      AND ($9 IS NULL OR dimension LIKE $9::citext)
      AND ($10 IS NULL OR notes LIKE $10::citext)
      AND ($11 IS NULL OR forfees = $11)
$$;

CREATE FUNCTION velveria.reciepttemplates_insert(id text DEFAULT NULL, name text DEFAULT NULL, path text DEFAULT NULL, itemizedpath text DEFAULT NULL, previewpic bytea DEFAULT NULL, itemizepreviewdpic bytea DEFAULT NULL, contenttype text DEFAULT NULL, itemizedcontenttype text DEFAULT NULL, dimension text DEFAULT NULL, notes text DEFAULT NULL, forfees boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.reciepttemplates (id, name, path, itemizedpath, previewpic, itemizepreviewdpic, contenttype, itemizedcontenttype, dimension, notes, forfees) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9, $10, $11) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.reciepttemplates_update(id text DEFAULT NULL, name text DEFAULT NULL, path text DEFAULT NULL, itemizedpath text DEFAULT NULL, previewpic bytea DEFAULT NULL, itemizepreviewdpic bytea DEFAULT NULL, contenttype text DEFAULT NULL, itemizedcontenttype text DEFAULT NULL, dimension text DEFAULT NULL, notes text DEFAULT NULL, forfees boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.reciepttemplates SET name = $2, path = $3, itemizedpath = $4, previewpic = $5, itemizepreviewdpic = $6, contenttype = $7, itemizedcontenttype = $8, dimension = $9, notes = $10, forfees = $11
        WHERE id = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.reciepttemplates_delete(id text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.reciepttemplates WHERE id = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.religion_select(id integer DEFAULT NULL)
RETURNS SETOF velveria.religion LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.religion
    WHERE id = $1
$$;

CREATE FUNCTION velveria.religion_search(id integer DEFAULT NULL, religion text DEFAULT NULL, sortorder integer DEFAULT NULL)
RETURNS SETOF velveria.religion LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.religion
    WHERE ($1 IS NULL OR id = $1)
      AND ($2 IS NULL OR religion LIKE $2::citext)
      AND ($3 IS NULL OR sortorder = $3)
$$;

CREATE FUNCTION velveria.religion_insert(religion text DEFAULT NULL, sortorder integer DEFAULT NULL)
RETURNS integer LANGUAGE sql AS $$
    INSERT INTO velveria.religion (religion, sortorder) VALUES ($1, $2)
    RETURNING id
$$;

CREATE FUNCTION velveria.religion_update(id integer DEFAULT NULL, religion text DEFAULT NULL, sortorder integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.religion SET religion = $2, sortorder = $3
        WHERE id = $1 RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.religion_delete(id integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.religion WHERE id = $1 RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.remarks_select(remarkid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.remarks LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.remarks
    WHERE remarkid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.remarks_search(remarkid text DEFAULT NULL, schoolid text DEFAULT NULL, remarkname text DEFAULT NULL, descr text DEFAULT NULL, reportshow boolean DEFAULT NULL, classgroupid text DEFAULT NULL, canedit boolean DEFAULT NULL)
RETURNS SETOF velveria.remarks LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.remarks
    WHERE ($1 IS NULL OR remarkid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR remarkname LIKE $3::citext)
      AND ($4 IS NULL OR descr LIKE $4::citext)
      AND ($5 IS NULL OR reportshow = $5)
      AND ($6 IS NULL OR classgroupid LIKE $6::citext)
      AND ($7 IS NULL OR canedit = $7)
$$;

CREATE FUNCTION velveria.remarks_insert(remarkid text DEFAULT NULL, schoolid text DEFAULT NULL, remarkname text DEFAULT NULL, descr text DEFAULT NULL, reportshow boolean DEFAULT NULL, classgroupid text DEFAULT NULL, canedit boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.remarks (remarkid, schoolid, remarkname, descr, reportshow, classgroupid, canedit) VALUES ($1, $2, $3, $4, $5, $6, $7) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.remarks_update(remarkid text DEFAULT NULL, schoolid text DEFAULT NULL, remarkname text DEFAULT NULL, descr text DEFAULT NULL, reportshow boolean DEFAULT NULL, classgroupid text DEFAULT NULL, canedit boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.remarks SET remarkname = $3, descr = $4, reportshow = $5, classgroupid = $6, canedit = $7
        WHERE remarkid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.remarks_delete(remarkid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.remarks WHERE remarkid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.remarksdetails_select(detailid text DEFAULT NULL, remarkid text DEFAULT NULL)
RETURNS SETOF velveria.remarksdetails LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.remarksdetails
    WHERE detailid = $1::citext AND remarkid = $2::citext
$$;

CREATE FUNCTION velveria.remarksdetails_search(detailid text DEFAULT NULL, remarkid text DEFAULT NULL, remark text DEFAULT NULL, defaultflg boolean DEFAULT NULL)
RETURNS SETOF velveria.remarksdetails LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.remarksdetails
    WHERE ($1 IS NULL OR detailid LIKE $1::citext)
      AND ($2 IS NULL OR remarkid LIKE $2::citext)
      AND ($3 IS NULL OR remark LIKE $3::citext)
      AND ($4 IS NULL OR default_flg = $4)
$$;

CREATE FUNCTION velveria.remarksdetails_insert(detailid text DEFAULT NULL, remarkid text DEFAULT NULL, remark text DEFAULT NULL, defaultflg boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.remarksdetails (detailid, remarkid, remark, default_flg) VALUES ($1, $2, $3, $4) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.remarksdetails_update(detailid text DEFAULT NULL, remarkid text DEFAULT NULL, remark text DEFAULT NULL, defaultflg boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.remarksdetails SET remark = $3, default_flg = $4
        WHERE detailid = $1::citext AND remarkid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.remarksdetails_delete(detailid text DEFAULT NULL, remarkid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.remarksdetails WHERE detailid = $1::citext AND remarkid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.reportformat_select(format text DEFAULT NULL)
RETURNS SETOF velveria.reportformat LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.reportformat
    WHERE format = $1::citext
$$;

CREATE FUNCTION velveria.reportformat_search(format text DEFAULT NULL, id integer DEFAULT NULL, descr text DEFAULT NULL)
RETURNS SETOF velveria.reportformat LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.reportformat
    WHERE ($1 IS NULL OR format LIKE $1::citext)
      AND ($2 IS NULL OR id = $2)
      AND ($3 IS NULL OR descr LIKE $3::citext)
$$;

CREATE FUNCTION velveria.reportformat_insert(format text DEFAULT NULL, id integer DEFAULT NULL, descr text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.reportformat (format, id, descr) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.reportformat_update(format text DEFAULT NULL, id integer DEFAULT NULL, descr text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.reportformat SET id = $2, descr = $3
        WHERE format = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.reportformat_delete(format text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.reportformat WHERE format = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.scholarships_select(scholarshipid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.scholarships LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.scholarships
    WHERE scholarshipid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.scholarships_search(scholarshipid text DEFAULT NULL, schoolid text DEFAULT NULL, name text DEFAULT NULL, sponsor text DEFAULT NULL, sponsoraddress text DEFAULT NULL, descr text DEFAULT NULL)
RETURNS SETOF velveria.scholarships LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.scholarships
    WHERE ($1 IS NULL OR scholarshipid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR name LIKE $3::citext)
      AND ($4 IS NULL OR sponsor LIKE $4::citext)
      AND ($5 IS NULL OR sponsoraddress LIKE $5::citext)
      AND ($6 IS NULL OR descr LIKE $6::citext)
$$;

CREATE FUNCTION velveria.scholarships_insert(scholarshipid text DEFAULT NULL, schoolid text DEFAULT NULL, name text DEFAULT NULL, sponsor text DEFAULT NULL, sponsoraddress text DEFAULT NULL, descr text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.scholarships (scholarshipid, schoolid, name, sponsor, sponsoraddress, descr) VALUES ($1, $2, $3, $4, $5, $6) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.scholarships_update(scholarshipid text DEFAULT NULL, schoolid text DEFAULT NULL, name text DEFAULT NULL, sponsor text DEFAULT NULL, sponsoraddress text DEFAULT NULL, descr text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.scholarships SET name = $3, sponsor = $4, sponsoraddress = $5, descr = $6
        WHERE scholarshipid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.scholarships_delete(scholarshipid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.scholarships WHERE scholarshipid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.scholarshipwaivinglist_select(waivingid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.scholarshipwaivinglist LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.scholarshipwaivinglist
    WHERE waivingid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.scholarshipwaivinglist_search(waivingid text DEFAULT NULL, schoolid text DEFAULT NULL, scholarshipid text DEFAULT NULL, feesitemid text DEFAULT NULL, percentage numeric DEFAULT NULL)
RETURNS SETOF velveria.scholarshipwaivinglist LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.scholarshipwaivinglist
    WHERE ($1 IS NULL OR waivingid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR scholarshipid LIKE $3::citext)
      AND ($4 IS NULL OR feesitemid LIKE $4::citext)
      AND ($5 IS NULL OR percentage = $5)
$$;

CREATE FUNCTION velveria.scholarshipwaivinglist_insert(waivingid text DEFAULT NULL, schoolid text DEFAULT NULL, scholarshipid text DEFAULT NULL, feesitemid text DEFAULT NULL, percentage numeric DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.scholarshipwaivinglist (waivingid, schoolid, scholarshipid, feesitemid, percentage) VALUES ($1, $2, $3, $4, $5) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.scholarshipwaivinglist_update(waivingid text DEFAULT NULL, schoolid text DEFAULT NULL, scholarshipid text DEFAULT NULL, feesitemid text DEFAULT NULL, percentage numeric DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.scholarshipwaivinglist SET scholarshipid = $3, feesitemid = $4, percentage = $5
        WHERE waivingid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.scholarshipwaivinglist_delete(waivingid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.scholarshipwaivinglist WHERE waivingid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.school_select(schoolid text DEFAULT NULL)
RETURNS SETOF velveria.school LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.school
    WHERE schoolid = $1::citext
$$;

CREATE FUNCTION velveria.school_search(schoolid text DEFAULT NULL, name text DEFAULT NULL, head text DEFAULT NULL, address text DEFAULT NULL, email text DEFAULT NULL, phoneno text DEFAULT NULL, place text DEFAULT NULL, countryid text DEFAULT NULL, themeid text DEFAULT NULL, generateid boolean DEFAULT NULL, initials text DEFAULT NULL, logo bytea DEFAULT NULL, contenttype text DEFAULT NULL, feesreceipttempid text DEFAULT NULL, otherpmtreceipttempid text DEFAULT NULL)
RETURNS SETOF velveria.school LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.school
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR name LIKE $2::citext)
      AND ($3 IS NULL OR head LIKE $3::citext)
      AND ($4 IS NULL OR address LIKE $4::citext)
      AND ($5 IS NULL OR email LIKE $5::citext)
      AND ($6 IS NULL OR phoneno LIKE $6::citext)
      AND ($7 IS NULL OR place LIKE $7::citext)
      AND ($8 IS NULL OR countryid LIKE $8::citext)
      AND ($9 IS NULL OR themeid LIKE $9::citext)
      AND ($10 IS NULL OR generateid = $10)
      AND ($11 IS NULL OR initials LIKE $11::citext)
      AND ($12 IS NULL OR logo = $12)
      AND ($13 IS NULL OR contenttype LIKE $13::citext)
      AND ($14 IS NULL OR feesreceipttempid LIKE $14::citext)
      AND ($15 IS NULL OR otherpmtreceipttempid LIKE $15::citext)
$$;

CREATE FUNCTION velveria.school_insert(schoolid text DEFAULT NULL, name text DEFAULT NULL, head text DEFAULT NULL, address text DEFAULT NULL, email text DEFAULT NULL, phoneno text DEFAULT NULL, place text DEFAULT NULL, countryid text DEFAULT NULL, themeid text DEFAULT NULL, generateid boolean DEFAULT NULL, initials text DEFAULT NULL, logo bytea DEFAULT NULL, contenttype text DEFAULT NULL, feesreceipttempid text DEFAULT NULL, otherpmtreceipttempid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.school (schoolid, name, head, address, email, phoneno, place, countryid, themeid, generateid, initials, logo, contenttype, feesreceipttempid, otherpmtreceipttempid) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9, $10, $11, $12, $13, $14, $15) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.school_update(schoolid text DEFAULT NULL, name text DEFAULT NULL, head text DEFAULT NULL, address text DEFAULT NULL, email text DEFAULT NULL, phoneno text DEFAULT NULL, place text DEFAULT NULL, countryid text DEFAULT NULL, themeid text DEFAULT NULL, generateid boolean DEFAULT NULL, initials text DEFAULT NULL, logo bytea DEFAULT NULL, contenttype text DEFAULT NULL, feesreceipttempid text DEFAULT NULL, otherpmtreceipttempid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.school SET name = $2, head = $3, address = $4, email = $5, phoneno = $6, place = $7, countryid = $8, themeid = $9, generateid = $10, initials = $11, logo = $12, contenttype = $13, feesreceipttempid = $14, otherpmtreceipttempid = $15
        WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.school_delete(schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.school WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.schoolyear_select(schoolid text DEFAULT NULL, yearid text DEFAULT NULL)
RETURNS SETOF velveria.schoolyear LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.schoolyear
    WHERE schoolid = $1::citext AND yearid = $2::citext
$$;

CREATE FUNCTION velveria.schoolyear_search(schoolid text DEFAULT NULL, yearid text DEFAULT NULL, academicyear text DEFAULT NULL, abbrev text DEFAULT NULL, iscurrent boolean DEFAULT NULL)
RETURNS SETOF velveria.schoolyear LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.schoolyear
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR yearid LIKE $2::citext)
      AND ($3 IS NULL OR academicyear LIKE $3::citext)
      AND ($4 IS NULL OR abbrev LIKE $4::citext)
      AND ($5 IS NULL OR iscurrent = $5)
$$;

CREATE FUNCTION velveria.schoolyear_insert(schoolid text DEFAULT NULL, yearid text DEFAULT NULL, academicyear text DEFAULT NULL, abbrev text DEFAULT NULL, iscurrent boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.schoolyear (schoolid, yearid, academicyear, abbrev, iscurrent) VALUES ($1, $2, $3, $4, $5) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.schoolyear_update(schoolid text DEFAULT NULL, yearid text DEFAULT NULL, academicyear text DEFAULT NULL, abbrev text DEFAULT NULL, iscurrent boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.schoolyear SET academicyear = $3, abbrev = $4, iscurrent = $5
        WHERE schoolid = $1::citext AND yearid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.schoolyear_delete(schoolid text DEFAULT NULL, yearid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.schoolyear WHERE schoolid = $1::citext AND yearid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.scoretypes_select(scoretypeid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.scoretypes LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.scoretypes
    WHERE scoretypeid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.scoretypes_search(scoretypeid text DEFAULT NULL, schoolid text DEFAULT NULL, scoretype text DEFAULT NULL, percentage numeric DEFAULT NULL, classgroupid text DEFAULT NULL, sortindex integer DEFAULT NULL)
RETURNS SETOF velveria.scoretypes LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.scoretypes
    WHERE ($1 IS NULL OR scoretypeid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR scoretype LIKE $3::citext)
      AND ($4 IS NULL OR percentage = $4)
      AND ($5 IS NULL OR classgroupid LIKE $5::citext)
      AND ($6 IS NULL OR sortindex = $6)
$$;

CREATE FUNCTION velveria.scoretypes_insert(scoretypeid text DEFAULT NULL, schoolid text DEFAULT NULL, scoretype text DEFAULT NULL, percentage numeric DEFAULT NULL, classgroupid text DEFAULT NULL, sortindex integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.scoretypes (scoretypeid, schoolid, scoretype, percentage, classgroupid, sortindex) VALUES ($1, $2, $3, $4, $5, $6) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.scoretypes_update(scoretypeid text DEFAULT NULL, schoolid text DEFAULT NULL, scoretype text DEFAULT NULL, percentage numeric DEFAULT NULL, classgroupid text DEFAULT NULL, sortindex integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.scoretypes SET scoretype = $3, percentage = $4, classgroupid = $5, sortindex = $6
        WHERE scoretypeid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.scoretypes_delete(scoretypeid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.scoretypes WHERE scoretypeid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.signatures_select(signid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.signatures LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.signatures
    WHERE signid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.signatures_search(signid text DEFAULT NULL, schoolid text DEFAULT NULL, title text DEFAULT NULL, signature bytea DEFAULT NULL, contenttype text DEFAULT NULL, descr text DEFAULT NULL, terminalreport boolean DEFAULT NULL)
RETURNS SETOF velveria.signatures LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.signatures
    WHERE ($1 IS NULL OR signid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR title LIKE $3::citext)
      AND ($4 IS NULL OR signature = $4)
      AND ($5 IS NULL OR contenttype LIKE $5::citext)
      AND ($6 IS NULL OR descr LIKE $6::citext)
      AND ($7 IS NULL OR terminalreport = $7)
$$;

CREATE FUNCTION velveria.signatures_insert(signid text DEFAULT NULL, schoolid text DEFAULT NULL, title text DEFAULT NULL, signature bytea DEFAULT NULL, contenttype text DEFAULT NULL, descr text DEFAULT NULL, terminalreport boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.signatures (signid, schoolid, title, signature, contenttype, descr, terminalreport) VALUES ($1, $2, $3, $4, $5, $6, $7) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.signatures_update(signid text DEFAULT NULL, schoolid text DEFAULT NULL, title text DEFAULT NULL, signature bytea DEFAULT NULL, contenttype text DEFAULT NULL, descr text DEFAULT NULL, terminalreport boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.signatures SET title = $3, signature = $4, contenttype = $5, descr = $6, terminalreport = $7
        WHERE signid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.signatures_delete(signid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.signatures WHERE signid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.staff_select(teacherid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.staff LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.staff
    WHERE teacherid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.staff_search(teacherid text DEFAULT NULL, schoolid text DEFAULT NULL, personalid text DEFAULT NULL, surname text DEFAULT NULL, firstname text DEFAULT NULL, othernames text DEFAULT NULL, gender text DEFAULT NULL, status text DEFAULT NULL, jobtitle text DEFAULT NULL, residence text DEFAULT NULL, hiredate timestamp DEFAULT NULL, religion text DEFAULT NULL, maritalstatus text DEFAULT NULL, phone text DEFAULT NULL, postaddress text DEFAULT NULL, email text DEFAULT NULL, healthstatus text DEFAULT NULL, countryid text DEFAULT NULL, image bytea DEFAULT NULL, contenttype text DEFAULT NULL, titleid integer DEFAULT NULL, perviousname text DEFAULT NULL, birthdate timestamp DEFAULT NULL, birthplace text DEFAULT NULL, ssnitno text DEFAULT NULL, positionid text DEFAULT NULL, ssnitname text DEFAULT NULL, regno text DEFAULT NULL, qualificationid integer DEFAULT NULL, emergencyid text DEFAULT NULL, deleted boolean DEFAULT NULL)
RETURNS SETOF velveria.staff LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.staff
    WHERE ($1 IS NULL OR teacherid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR personalid LIKE $3::citext)
      AND ($4 IS NULL OR surname LIKE $4::citext)
      AND ($5 IS NULL OR firstname LIKE $5::citext)
      AND ($6 IS NULL OR othernames LIKE $6::citext)
      AND ($7 IS NULL OR gender LIKE $7::citext)
      AND ($8 IS NULL OR status LIKE $8::citext)
      AND ($9 IS NULL OR jobtitle LIKE $9::citext)
      AND ($10 IS NULL OR residence LIKE $10::citext)
      AND ($11 IS NULL OR hiredate = $11)
      AND ($12 IS NULL OR religion LIKE $12::citext)
      AND ($13 IS NULL OR maritalstatus LIKE $13::citext)
      AND ($14 IS NULL OR phone LIKE $14::citext)
      AND ($15 IS NULL OR postaddress LIKE $15::citext)
      AND ($16 IS NULL OR email LIKE $16::citext)
      AND ($17 IS NULL OR healthstatus LIKE $17::citext)
      AND ($18 IS NULL OR countryid LIKE $18::citext)
      AND ($19 IS NULL OR image = $19)
      AND ($20 IS NULL OR contenttype LIKE $20::citext)
      AND ($21 IS NULL OR titleid = $21)
      AND ($22 IS NULL OR perviousname LIKE $22::citext)
      AND ($23 IS NULL OR birthdate = $23)
      AND ($24 IS NULL OR birthplace LIKE $24::citext)
      AND ($25 IS NULL OR ssnitno LIKE $25::citext)
      AND ($26 IS NULL OR positionid LIKE $26::citext)
      AND ($27 IS NULL OR ssnitname LIKE $27::citext)
      AND ($28 IS NULL OR regno LIKE $28::citext)
      AND ($29 IS NULL OR qualificationid = $29)
      AND ($30 IS NULL OR emergencyid LIKE $30::citext)
      AND ($31 IS NULL OR deleted = $31)
$$;

CREATE FUNCTION velveria.staff_insert(teacherid text DEFAULT NULL, schoolid text DEFAULT NULL, personalid text DEFAULT NULL, surname text DEFAULT NULL, firstname text DEFAULT NULL, othernames text DEFAULT NULL, gender text DEFAULT NULL, status text DEFAULT NULL, jobtitle text DEFAULT NULL, residence text DEFAULT NULL, hiredate timestamp DEFAULT NULL, religion text DEFAULT NULL, maritalstatus text DEFAULT NULL, phone text DEFAULT NULL, postaddress text DEFAULT NULL, email text DEFAULT NULL, healthstatus text DEFAULT NULL, countryid text DEFAULT NULL, image bytea DEFAULT NULL, contenttype text DEFAULT NULL, titleid integer DEFAULT NULL, perviousname text DEFAULT NULL, birthdate timestamp DEFAULT NULL, birthplace text DEFAULT NULL, ssnitno text DEFAULT NULL, positionid text DEFAULT NULL, ssnitname text DEFAULT NULL, regno text DEFAULT NULL, qualificationid integer DEFAULT NULL, emergencyid text DEFAULT NULL, deleted boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.staff (teacherid, schoolid, personalid, surname, firstname, othernames, gender, status, jobtitle, residence, hiredate, religion, maritalstatus, phone, postaddress, email, healthstatus, countryid, image, contenttype, titleid, perviousname, birthdate, birthplace, ssnitno, positionid, ssnitname, regno, qualificationid, emergencyid, deleted) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9, $10, $11, $12, $13, $14, $15, $16, $17, $18, $19, $20, $21, $22, $23, $24, $25, $26, $27, $28, $29, $30, $31) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.staff_update(teacherid text DEFAULT NULL, schoolid text DEFAULT NULL, personalid text DEFAULT NULL, surname text DEFAULT NULL, firstname text DEFAULT NULL, othernames text DEFAULT NULL, gender text DEFAULT NULL, status text DEFAULT NULL, jobtitle text DEFAULT NULL, residence text DEFAULT NULL, hiredate timestamp DEFAULT NULL, religion text DEFAULT NULL, maritalstatus text DEFAULT NULL, phone text DEFAULT NULL, postaddress text DEFAULT NULL, email text DEFAULT NULL, healthstatus text DEFAULT NULL, countryid text DEFAULT NULL, image bytea DEFAULT NULL, contenttype text DEFAULT NULL, titleid integer DEFAULT NULL, perviousname text DEFAULT NULL, birthdate timestamp DEFAULT NULL, birthplace text DEFAULT NULL, ssnitno text DEFAULT NULL, positionid text DEFAULT NULL, ssnitname text DEFAULT NULL, regno text DEFAULT NULL, qualificationid integer DEFAULT NULL, emergencyid text DEFAULT NULL, deleted boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.staff SET personalid = $3, surname = $4, firstname = $5, othernames = $6, gender = $7, status = $8, jobtitle = $9, residence = $10, hiredate = $11, religion = $12, maritalstatus = $13, phone = $14, postaddress = $15, email = $16, healthstatus = $17, countryid = $18, image = $19, contenttype = $20, titleid = $21, perviousname = $22, birthdate = $23, birthplace = $24, ssnitno = $25, positionid = $26, ssnitname = $27, regno = $28, qualificationid = $29, emergencyid = $30, deleted = $31
        WHERE teacherid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.staff_delete(teacherid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.staff WHERE teacherid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.staffattendance_select(attendanceid text DEFAULT NULL, schoolid text DEFAULT NULL, teacherid text DEFAULT NULL)
RETURNS SETOF velveria.staffattendance LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.staffattendance
    WHERE attendanceid = $1::citext AND schoolid = $2::citext AND teacherid = $3::citext
$$;

CREATE FUNCTION velveria.staffattendance_search(attendanceid text DEFAULT NULL, schoolid text DEFAULT NULL, teacherid text DEFAULT NULL, termid text DEFAULT NULL, present boolean DEFAULT NULL, date timestamp DEFAULT NULL)
RETURNS SETOF velveria.staffattendance LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.staffattendance
    WHERE ($1 IS NULL OR attendanceid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR teacherid LIKE $3::citext)
      AND ($4 IS NULL OR termid LIKE $4::citext)
      AND ($5 IS NULL OR present = $5)
      AND ($6 IS NULL OR date = $6)
$$;

CREATE FUNCTION velveria.staffattendance_insert(attendanceid text DEFAULT NULL, schoolid text DEFAULT NULL, teacherid text DEFAULT NULL, termid text DEFAULT NULL, present boolean DEFAULT NULL, date timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.staffattendance (attendanceid, schoolid, teacherid, termid, present, date) VALUES ($1, $2, $3, $4, $5, $6) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.staffattendance_update(attendanceid text DEFAULT NULL, schoolid text DEFAULT NULL, teacherid text DEFAULT NULL, termid text DEFAULT NULL, present boolean DEFAULT NULL, date timestamp DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.staffattendance SET termid = $4, present = $5, date = $6
        WHERE attendanceid = $1::citext AND schoolid = $2::citext AND teacherid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.staffattendance_delete(attendanceid text DEFAULT NULL, schoolid text DEFAULT NULL, teacherid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.staffattendance WHERE attendanceid = $1::citext AND schoolid = $2::citext AND teacherid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.staffemergency_select(staffid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.staffemergency LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.staffemergency
    WHERE staffid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.staffemergency_search(staffid text DEFAULT NULL, schoolid text DEFAULT NULL, title text DEFAULT NULL, contactname text DEFAULT NULL, phone text DEFAULT NULL, email text DEFAULT NULL, countryid text DEFAULT NULL, notes text DEFAULT NULL)
RETURNS SETOF velveria.staffemergency LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.staffemergency
    WHERE ($1 IS NULL OR staffid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR title LIKE $3::citext)
      AND ($4 IS NULL OR contactname LIKE $4::citext)
      AND ($5 IS NULL OR phone LIKE $5::citext)
      AND ($6 IS NULL OR email LIKE $6::citext)
      AND ($7 IS NULL OR countryid LIKE $7::citext)
      AND ($8 IS NULL OR notes LIKE $8::citext)
$$;

CREATE FUNCTION velveria.staffemergency_insert(staffid text DEFAULT NULL, schoolid text DEFAULT NULL, title text DEFAULT NULL, contactname text DEFAULT NULL, phone text DEFAULT NULL, email text DEFAULT NULL, countryid text DEFAULT NULL, notes text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.staffemergency (staffid, schoolid, title, contactname, phone, email, countryid, notes) VALUES ($1, $2, $3, $4, $5, $6, $7, $8) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.staffemergency_update(staffid text DEFAULT NULL, schoolid text DEFAULT NULL, title text DEFAULT NULL, contactname text DEFAULT NULL, phone text DEFAULT NULL, email text DEFAULT NULL, countryid text DEFAULT NULL, notes text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.staffemergency SET title = $3, contactname = $4, phone = $5, email = $6, countryid = $7, notes = $8
        WHERE staffid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.staffemergency_delete(staffid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.staffemergency WHERE staffid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.staffpositions_select(posid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.staffpositions LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.staffpositions
    WHERE posid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.staffpositions_search(posid text DEFAULT NULL, schoolid text DEFAULT NULL, "position" text DEFAULT NULL, teach boolean DEFAULT NULL)
RETURNS SETOF velveria.staffpositions LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.staffpositions
    WHERE ($1 IS NULL OR posid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR "position" LIKE $3::citext)
      AND ($4 IS NULL OR teach = $4)
$$;

CREATE FUNCTION velveria.staffpositions_insert(posid text DEFAULT NULL, schoolid text DEFAULT NULL, "position" text DEFAULT NULL, teach boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.staffpositions (posid, schoolid, "position", teach) VALUES ($1, $2, $3, $4) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.staffpositions_update(posid text DEFAULT NULL, schoolid text DEFAULT NULL, "position" text DEFAULT NULL, teach boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.staffpositions SET "position" = $3, teach = $4
        WHERE posid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.staffpositions_delete(posid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.staffpositions WHERE posid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.stdidformat_select(schoolid text DEFAULT NULL)
RETURNS SETOF velveria.stdidformat LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.stdidformat
    WHERE schoolid = $1::citext
$$;

CREATE FUNCTION velveria.stdidformat_search(schoolid text DEFAULT NULL, idformat text DEFAULT NULL, idlength integer DEFAULT NULL, genid boolean DEFAULT NULL)
RETURNS SETOF velveria.stdidformat LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.stdidformat
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR idformat LIKE $2::citext)
      AND ($3 IS NULL OR idlength = $3)
      AND ($4 IS NULL OR genid = $4)
$$;

CREATE FUNCTION velveria.stdidformat_insert(schoolid text DEFAULT NULL, idformat text DEFAULT NULL, idlength integer DEFAULT NULL, genid boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.stdidformat (schoolid, idformat, idlength, genid) VALUES ($1, $2, $3, $4) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.stdidformat_update(schoolid text DEFAULT NULL, idformat text DEFAULT NULL, idlength integer DEFAULT NULL, genid boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.stdidformat SET idformat = $2, idlength = $3, genid = $4
        WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.stdidformat_delete(schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.stdidformat WHERE schoolid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.stdpicrptsettings_select(settingid text DEFAULT NULL, schoold text DEFAULT NULL, reportname text DEFAULT NULL)
RETURNS SETOF velveria.stdpicrptsettings LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.stdpicrptsettings
    WHERE settingid = $1::citext AND schoold = $2::citext AND reportname = $3::citext
$$;

CREATE FUNCTION velveria.stdpicrptsettings_search(settingid text DEFAULT NULL, schoold text DEFAULT NULL, reportname text DEFAULT NULL, showpic boolean DEFAULT NULL)
RETURNS SETOF velveria.stdpicrptsettings LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.stdpicrptsettings
    WHERE ($1 IS NULL OR settingid LIKE $1::citext)
      AND ($2 IS NULL OR schoold LIKE $2::citext)
      AND ($3 IS NULL OR reportname LIKE $3::citext)
      AND ($4 IS NULL OR showpic = $4)
$$;

CREATE FUNCTION velveria.stdpicrptsettings_insert(settingid text DEFAULT NULL, schoold text DEFAULT NULL, reportname text DEFAULT NULL, showpic boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.stdpicrptsettings (settingid, schoold, reportname, showpic) VALUES ($1, $2, $3, $4) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.stdpicrptsettings_update(settingid text DEFAULT NULL, schoold text DEFAULT NULL, reportname text DEFAULT NULL, showpic boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.stdpicrptsettings SET showpic = $4
        WHERE settingid = $1::citext AND schoold = $2::citext AND reportname = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.stdpicrptsettings_delete(settingid text DEFAULT NULL, schoold text DEFAULT NULL, reportname text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.stdpicrptsettings WHERE settingid = $1::citext AND schoold = $2::citext AND reportname = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.studentbehavioralremarks_select(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, remarkdetailid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF velveria.studentbehavioralremarks LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.studentbehavioralremarks
    WHERE schoolid = $1::citext AND studentid = $2::citext AND remarkdetailid = $3::citext AND termid = $4::citext
$$;

CREATE FUNCTION velveria.studentbehavioralremarks_search(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, remarkdetailid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF velveria.studentbehavioralremarks LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.studentbehavioralremarks
    WHERE ($1 IS NULL OR schoolid LIKE $1::citext)
      AND ($2 IS NULL OR studentid LIKE $2::citext)
      AND ($3 IS NULL OR remarkdetailid LIKE $3::citext)
      AND ($4 IS NULL OR termid LIKE $4::citext)
$$;

CREATE FUNCTION velveria.studentbehavioralremarks_insert(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, remarkdetailid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.studentbehavioralremarks (schoolid, studentid, remarkdetailid, termid) VALUES ($1, $2, $3, $4) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.studentbehavioralremarks_update(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, remarkdetailid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.studentbehavioralremarks SET schoolid = schoolid
        WHERE schoolid = $1::citext AND studentid = $2::citext AND remarkdetailid = $3::citext AND termid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.studentbehavioralremarks_delete(schoolid text DEFAULT NULL, studentid text DEFAULT NULL, remarkdetailid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.studentbehavioralremarks WHERE schoolid = $1::citext AND studentid = $2::citext AND remarkdetailid = $3::citext AND termid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.studentclasses_select(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS SETOF velveria.studentclasses LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.studentclasses
    WHERE studentid = $1::citext AND schoolid = $2::citext AND termid = $3::citext
$$;

CREATE FUNCTION velveria.studentclasses_search(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, classid text DEFAULT NULL, termid text DEFAULT NULL, dateassigned timestamp DEFAULT NULL, dormid text DEFAULT NULL, scholarshipid text DEFAULT NULL)
RETURNS SETOF velveria.studentclasses LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.studentclasses
    WHERE ($1 IS NULL OR studentid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR classid LIKE $3::citext)
      AND ($4 IS NULL OR termid LIKE $4::citext)
      AND ($5 IS NULL OR dateassigned = $5)
      AND ($6 IS NULL OR dormid LIKE $6::citext)
      AND ($7 IS NULL OR scholarshipid LIKE $7::citext)
$$;

CREATE FUNCTION velveria.studentclasses_insert(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, classid text DEFAULT NULL, termid text DEFAULT NULL, dateassigned timestamp DEFAULT NULL, dormid text DEFAULT NULL, scholarshipid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.studentclasses (studentid, schoolid, classid, termid, dateassigned, dormid, scholarshipid) VALUES ($1, $2, $3, $4, $5, $6, $7) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.studentclasses_update(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, classid text DEFAULT NULL, termid text DEFAULT NULL, dateassigned timestamp DEFAULT NULL, dormid text DEFAULT NULL, scholarshipid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.studentclasses SET classid = $3, dateassigned = $5, dormid = $6, scholarshipid = $7
        WHERE studentid = $1::citext AND schoolid = $2::citext AND termid = $4::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.studentclasses_delete(studentid text DEFAULT NULL, schoolid text DEFAULT NULL, termid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.studentclasses WHERE studentid = $1::citext AND schoolid = $2::citext AND termid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.studentexternalexams_select(examid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.studentexternalexams LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.studentexternalexams
    WHERE examid = $1::citext AND studentid = $2::citext AND schoolid = $3::citext
$$;

CREATE FUNCTION velveria.studentexternalexams_search(examid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, extexamid text DEFAULT NULL, location text DEFAULT NULL, examdate timestamp DEFAULT NULL, comment text DEFAULT NULL)
RETURNS SETOF velveria.studentexternalexams LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.studentexternalexams
    WHERE ($1 IS NULL OR examid LIKE $1::citext)
      AND ($2 IS NULL OR studentid LIKE $2::citext)
      AND ($3 IS NULL OR schoolid LIKE $3::citext)
      AND ($4 IS NULL OR extexamid LIKE $4::citext)
      AND ($5 IS NULL OR location LIKE $5::citext)
      AND ($6 IS NULL OR examdate = $6)
      AND ($7 IS NULL OR comment LIKE $7::citext)
$$;

CREATE FUNCTION velveria.studentexternalexams_insert(examid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, extexamid text DEFAULT NULL, location text DEFAULT NULL, examdate timestamp DEFAULT NULL, comment text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.studentexternalexams (examid, studentid, schoolid, extexamid, location, examdate, comment) VALUES ($1, $2, $3, $4, $5, $6, $7) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.studentexternalexams_update(examid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL, extexamid text DEFAULT NULL, location text DEFAULT NULL, examdate timestamp DEFAULT NULL, comment text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.studentexternalexams SET extexamid = $4, location = $5, examdate = $6, comment = $7
        WHERE examid = $1::citext AND studentid = $2::citext AND schoolid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.studentexternalexams_delete(examid text DEFAULT NULL, studentid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.studentexternalexams WHERE examid = $1::citext AND studentid = $2::citext AND schoolid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.studentextexamsdetails_select(examid text DEFAULT NULL, stdextexamid text DEFAULT NULL)
RETURNS SETOF velveria.studentextexamsdetails LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.studentextexamsdetails
    WHERE examid = $1::citext AND stdextexamid = $2::citext
$$;

CREATE FUNCTION velveria.studentextexamsdetails_search(examid text DEFAULT NULL, stdextexamid text DEFAULT NULL, subjectid text DEFAULT NULL, grade text DEFAULT NULL, remark text DEFAULT NULL)
RETURNS SETOF velveria.studentextexamsdetails LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.studentextexamsdetails
    WHERE ($1 IS NULL OR examid LIKE $1::citext)
      AND ($2 IS NULL OR stdextexamid LIKE $2::citext)
      AND ($3 IS NULL OR subjectid LIKE $3::citext)
      AND ($4 IS NULL OR grade LIKE $4::citext)
      AND ($5 IS NULL OR remark LIKE $5::citext)
$$;

CREATE FUNCTION velveria.studentextexamsdetails_insert(examid text DEFAULT NULL, stdextexamid text DEFAULT NULL, subjectid text DEFAULT NULL, grade text DEFAULT NULL, remark text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.studentextexamsdetails (examid, stdextexamid, subjectid, grade, remark) VALUES ($1, $2, $3, $4, $5) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.studentextexamsdetails_update(examid text DEFAULT NULL, stdextexamid text DEFAULT NULL, subjectid text DEFAULT NULL, grade text DEFAULT NULL, remark text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.studentextexamsdetails SET subjectid = $3, grade = $4, remark = $5
        WHERE examid = $1::citext AND stdextexamid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.studentextexamsdetails_delete(examid text DEFAULT NULL, stdextexamid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.studentextexamsdetails WHERE examid = $1::citext AND stdextexamid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.studentstatuses_select(stdstatusid text DEFAULT NULL, statusid text DEFAULT NULL, studentid text DEFAULT NULL)
RETURNS SETOF velveria.studentstatuses LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.studentstatuses
    WHERE stdstatusid = $1::citext AND statusid = $2::citext AND studentid = $3::citext
$$;

CREATE FUNCTION velveria.studentstatuses_search(stdstatusid text DEFAULT NULL, statusid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, effectivefrom timestamp DEFAULT NULL, expiry timestamp DEFAULT NULL, notes text DEFAULT NULL)
RETURNS SETOF velveria.studentstatuses LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.studentstatuses
    WHERE ($1 IS NULL OR stdstatusid LIKE $1::citext)
      AND ($2 IS NULL OR statusid LIKE $2::citext)
      AND ($3 IS NULL OR studentid LIKE $3::citext)
      AND ($4 IS NULL OR termid LIKE $4::citext)
      AND ($5 IS NULL OR effectivefrom = $5)
      AND ($6 IS NULL OR expiry = $6)
      AND ($7 IS NULL OR notes LIKE $7::citext)
$$;

CREATE FUNCTION velveria.studentstatuses_insert(stdstatusid text DEFAULT NULL, statusid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, effectivefrom timestamp DEFAULT NULL, expiry timestamp DEFAULT NULL, notes text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.studentstatuses (stdstatusid, statusid, studentid, termid, effectivefrom, expiry, notes) VALUES ($1, $2, $3, $4, $5, $6, $7) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.studentstatuses_update(stdstatusid text DEFAULT NULL, statusid text DEFAULT NULL, studentid text DEFAULT NULL, termid text DEFAULT NULL, effectivefrom timestamp DEFAULT NULL, expiry timestamp DEFAULT NULL, notes text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.studentstatuses SET termid = $4, effectivefrom = $5, expiry = $6, notes = $7
        WHERE stdstatusid = $1::citext AND statusid = $2::citext AND studentid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.studentstatuses_delete(stdstatusid text DEFAULT NULL, statusid text DEFAULT NULL, studentid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.studentstatuses WHERE stdstatusid = $1::citext AND statusid = $2::citext AND studentid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.studentstatussetup_select(statusid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.studentstatussetup LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.studentstatussetup
    WHERE statusid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.studentstatussetup_search(statusid text DEFAULT NULL, schoolid text DEFAULT NULL, statusname text DEFAULT NULL, isdefault boolean DEFAULT NULL, descr text DEFAULT NULL, allowreg boolean DEFAULT NULL)
RETURNS SETOF velveria.studentstatussetup LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.studentstatussetup
    WHERE ($1 IS NULL OR statusid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR statusname LIKE $3::citext)
      AND ($4 IS NULL OR isdefault = $4)
      AND ($5 IS NULL OR descr LIKE $5::citext)
      AND ($6 IS NULL OR allow_reg = $6)
$$;

CREATE FUNCTION velveria.studentstatussetup_insert(statusid text DEFAULT NULL, schoolid text DEFAULT NULL, statusname text DEFAULT NULL, isdefault boolean DEFAULT NULL, descr text DEFAULT NULL, allowreg boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.studentstatussetup (statusid, schoolid, statusname, isdefault, descr, allow_reg) VALUES ($1, $2, $3, $4, $5, $6) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.studentstatussetup_update(statusid text DEFAULT NULL, schoolid text DEFAULT NULL, statusname text DEFAULT NULL, isdefault boolean DEFAULT NULL, descr text DEFAULT NULL, allowreg boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.studentstatussetup SET statusname = $3, isdefault = $4, descr = $5, allow_reg = $6
        WHERE statusid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.studentstatussetup_delete(statusid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.studentstatussetup WHERE statusid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.studyoptions_select(optionid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.studyoptions LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.studyoptions
    WHERE optionid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.studyoptions_search(optionid text DEFAULT NULL, schoolid text DEFAULT NULL, optionname text DEFAULT NULL)
RETURNS SETOF velveria.studyoptions LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.studyoptions
    WHERE ($1 IS NULL OR optionid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR optionname LIKE $3::citext)
$$;

CREATE FUNCTION velveria.studyoptions_insert(optionid text DEFAULT NULL, schoolid text DEFAULT NULL, optionname text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.studyoptions (optionid, schoolid, optionname) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.studyoptions_update(optionid text DEFAULT NULL, schoolid text DEFAULT NULL, optionname text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.studyoptions SET optionname = $3
        WHERE optionid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.studyoptions_delete(optionid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.studyoptions WHERE optionid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.subcategory_select(subcatid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.subcategory LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.subcategory
    WHERE subcatid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.subcategory_search(subcatid text DEFAULT NULL, schoolid text DEFAULT NULL, category text DEFAULT NULL, sortindex integer DEFAULT NULL)
RETURNS SETOF velveria.subcategory LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.subcategory
    WHERE ($1 IS NULL OR subcatid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR category LIKE $3::citext)
      AND ($4 IS NULL OR sortindex = $4)
$$;

CREATE FUNCTION velveria.subcategory_insert(subcatid text DEFAULT NULL, schoolid text DEFAULT NULL, category text DEFAULT NULL, sortindex integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.subcategory (subcatid, schoolid, category, sortindex) VALUES ($1, $2, $3, $4) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.subcategory_update(subcatid text DEFAULT NULL, schoolid text DEFAULT NULL, category text DEFAULT NULL, sortindex integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.subcategory SET category = $3, sortindex = $4
        WHERE subcatid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.subcategory_delete(subcatid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.subcategory WHERE subcatid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.subjects_select(subjectid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS SETOF velveria.subjects LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.subjects
    WHERE subjectid = $1::citext AND schoolid = $2::citext
$$;

CREATE FUNCTION velveria.subjects_search(subjectid text DEFAULT NULL, schoolid text DEFAULT NULL, subjectname text DEFAULT NULL, abbrev text DEFAULT NULL, sindex integer DEFAULT NULL, subattestname text DEFAULT NULL, subcat text DEFAULT NULL)
RETURNS SETOF velveria.subjects LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.subjects
    WHERE ($1 IS NULL OR subjectid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR subjectname LIKE $3::citext)
      AND ($4 IS NULL OR abbrev LIKE $4::citext)
      AND ($5 IS NULL OR sindex = $5)
      AND ($6 IS NULL OR subattestname LIKE $6::citext)
      AND ($7 IS NULL OR subcat LIKE $7::citext)
$$;

CREATE FUNCTION velveria.subjects_insert(subjectid text DEFAULT NULL, schoolid text DEFAULT NULL, subjectname text DEFAULT NULL, abbrev text DEFAULT NULL, sindex integer DEFAULT NULL, subattestname text DEFAULT NULL, subcat text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.subjects (subjectid, schoolid, subjectname, abbrev, sindex, subattestname, subcat) VALUES ($1, $2, $3, $4, $5, $6, $7) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.subjects_update(subjectid text DEFAULT NULL, schoolid text DEFAULT NULL, subjectname text DEFAULT NULL, abbrev text DEFAULT NULL, sindex integer DEFAULT NULL, subattestname text DEFAULT NULL, subcat text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.subjects SET subjectname = $3, abbrev = $4, sindex = $5, subattestname = $6, subcat = $7
        WHERE subjectid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.subjects_delete(subjectid text DEFAULT NULL, schoolid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.subjects WHERE subjectid = $1::citext AND schoolid = $2::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.sysemailfrom_select(recid text DEFAULT NULL)
RETURNS SETOF velveria.sysemailfrom LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.sysemailfrom
    WHERE recid = $1::citext
$$;

CREATE FUNCTION velveria.sysemailfrom_insert(recid text DEFAULT NULL, email text DEFAULT NULL, password text DEFAULT NULL, host text DEFAULT NULL, displayname text DEFAULT NULL, port text DEFAULT NULL, enssl boolean DEFAULT NULL, defacc boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.sysemailfrom (recid, email, password, host, displayname, port, enssl, defacc) VALUES ($1, $2, $3, $4, $5, $6, $7, $8) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.sysemailfrom_update(recid text DEFAULT NULL, email text DEFAULT NULL, password text DEFAULT NULL, host text DEFAULT NULL, displayname text DEFAULT NULL, port text DEFAULT NULL, enssl boolean DEFAULT NULL, defacc boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.sysemailfrom SET email = $2, password = $3, host = $4, displayname = $5, port = $6, enssl = $7, defacc = $8
        WHERE recid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.sysemailto_select(recid text DEFAULT NULL)
RETURNS SETOF velveria.sysemailto LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.sysemailto
    WHERE recid = $1::citext
$$;

CREATE FUNCTION velveria.sysemailto_insert(recid text DEFAULT NULL, email text DEFAULT NULL, instemail text DEFAULT NULL, description text DEFAULT NULL, defaccount boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.sysemailto (recid, email, instemail, description, defaccount) VALUES ($1, $2, $3, $4, $5) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.sysemailto_update(recid text DEFAULT NULL, email text DEFAULT NULL, instemail text DEFAULT NULL, description text DEFAULT NULL, defaccount boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.sysemailto SET email = $2, instemail = $3, description = $4, defaccount = $5
        WHERE recid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.term_select(termid text DEFAULT NULL, schoolid text DEFAULT NULL, yearid text DEFAULT NULL)
RETURNS SETOF velveria.term LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.term
    WHERE termid = $1::citext AND schoolid = $2::citext AND yearid = $3::citext
$$;

CREATE FUNCTION velveria.term_search(termid text DEFAULT NULL, schoolid text DEFAULT NULL, yearid text DEFAULT NULL, termname text DEFAULT NULL, beginningdate timestamp DEFAULT NULL, endingdate timestamp DEFAULT NULL, iscurrent boolean DEFAULT NULL, sortindex integer DEFAULT NULL)
RETURNS SETOF velveria.term LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.term
    WHERE ($1 IS NULL OR termid LIKE $1::citext)
      AND ($2 IS NULL OR schoolid LIKE $2::citext)
      AND ($3 IS NULL OR yearid LIKE $3::citext)
      AND ($4 IS NULL OR termname LIKE $4::citext)
      AND ($5 IS NULL OR beginningdate = $5)
      AND ($6 IS NULL OR endingdate = $6)
      AND ($7 IS NULL OR iscurrent = $7)
      AND ($8 IS NULL OR sortindex = $8)
$$;

CREATE FUNCTION velveria.term_insert(termid text DEFAULT NULL, schoolid text DEFAULT NULL, yearid text DEFAULT NULL, termname text DEFAULT NULL, beginningdate timestamp DEFAULT NULL, endingdate timestamp DEFAULT NULL, iscurrent boolean DEFAULT NULL, sortindex integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.term (termid, schoolid, yearid, termname, beginningdate, endingdate, iscurrent, sortindex) VALUES ($1, $2, $3, $4, $5, $6, $7, $8) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.term_update(termid text DEFAULT NULL, schoolid text DEFAULT NULL, yearid text DEFAULT NULL, termname text DEFAULT NULL, beginningdate timestamp DEFAULT NULL, endingdate timestamp DEFAULT NULL, iscurrent boolean DEFAULT NULL, sortindex integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.term SET termname = $4, beginningdate = $5, endingdate = $6, iscurrent = $7, sortindex = $8
        WHERE termid = $1::citext AND schoolid = $2::citext AND yearid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.term_delete(termid text DEFAULT NULL, schoolid text DEFAULT NULL, yearid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.term WHERE termid = $1::citext AND schoolid = $2::citext AND yearid = $3::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.termreptemplates_select(id text DEFAULT NULL)
RETURNS SETOF velveria.termreptemplates LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.termreptemplates
    WHERE id = $1::citext
$$;

CREATE FUNCTION velveria.termreptemplates_search(id text DEFAULT NULL, name text DEFAULT NULL, path text DEFAULT NULL, bulkpath text DEFAULT NULL, previewpic bytea DEFAULT NULL, contenttype text DEFAULT NULL, notes text DEFAULT NULL)
RETURNS SETOF velveria.termreptemplates LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.termreptemplates
    WHERE ($1 IS NULL OR id LIKE $1::citext)
      AND ($2 IS NULL OR name LIKE $2::citext)
      AND ($3 IS NULL OR path LIKE $3::citext)
      AND ($4 IS NULL OR bulkpath LIKE $4::citext)
      AND ($5 IS NULL OR previewpic = $5)
      AND ($6 IS NULL OR contenttype LIKE $6::citext)
      AND ($7 IS NULL OR notes LIKE $7::citext)
$$;

CREATE FUNCTION velveria.termreptemplates_insert(id text DEFAULT NULL, name text DEFAULT NULL, path text DEFAULT NULL, bulkpath text DEFAULT NULL, previewpic bytea DEFAULT NULL, contenttype text DEFAULT NULL, notes text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.termreptemplates (id, name, path, bulkpath, previewpic, contenttype, notes) VALUES ($1, $2, $3, $4, $5, $6, $7) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.termreptemplates_update(id text DEFAULT NULL, name text DEFAULT NULL, path text DEFAULT NULL, bulkpath text DEFAULT NULL, previewpic bytea DEFAULT NULL, contenttype text DEFAULT NULL, notes text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.termreptemplates SET name = $2, path = $3, bulkpath = $4, previewpic = $5, contenttype = $6, notes = $7
        WHERE id = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.termreptemplates_delete(id text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.termreptemplates WHERE id = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.termrptsetting_select(id integer DEFAULT NULL)
RETURNS SETOF velveria.termrptsetting LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.termrptsetting
    WHERE id = $1
$$;

CREATE FUNCTION velveria.termrptsetting_search(id integer DEFAULT NULL, repid text DEFAULT NULL, genexam boolean DEFAULT NULL)
RETURNS SETOF velveria.termrptsetting LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.termrptsetting
    WHERE ($1 IS NULL OR id = $1)
      AND ($2 IS NULL OR repid LIKE $2::citext)
      AND ($3 IS NULL OR genexam = $3)
$$;

CREATE FUNCTION velveria.termrptsetting_insert(id integer DEFAULT NULL, repid text DEFAULT NULL, genexam boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.termrptsetting (id, repid, genexam) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.termrptsetting_update(id integer DEFAULT NULL, repid text DEFAULT NULL, genexam boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.termrptsetting SET repid = $2, genexam = $3
        WHERE id = $1 RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.termrptsetting_delete(id integer DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.termrptsetting WHERE id = $1 RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.themes_select(themeid text DEFAULT NULL)
RETURNS SETOF velveria.themes LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.themes
    WHERE theme_id = $1::citext
$$;

CREATE FUNCTION velveria.themes_search(themeid text DEFAULT NULL, name text DEFAULT NULL)
RETURNS SETOF velveria.themes LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.themes
    WHERE ($1 IS NULL OR theme_id LIKE $1::citext)
      AND ($2 IS NULL OR name LIKE $2::citext)
$$;

CREATE FUNCTION velveria.themes_insert(themeid text DEFAULT NULL, name text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.themes (theme_id, name) VALUES ($1, $2) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.themes_update(themeid text DEFAULT NULL, name text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.themes SET name = $2
        WHERE theme_id = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.themes_delete(themeid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.themes WHERE theme_id = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.titles_select(title text DEFAULT NULL)
RETURNS SETOF velveria.titles LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.titles
    WHERE title = $1::citext
$$;

CREATE FUNCTION velveria.titles_search(title text DEFAULT NULL, id integer DEFAULT NULL)
RETURNS SETOF velveria.titles LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.titles
    WHERE ($1 IS NULL OR title LIKE $1::citext)
      AND ($2 IS NULL OR id = $2)
$$;

CREATE FUNCTION velveria.titles_insert(title text DEFAULT NULL)
RETURNS integer LANGUAGE sql AS $$
    INSERT INTO velveria.titles (title) VALUES ($1)
    RETURNING id
$$;

CREATE FUNCTION velveria.titles_update(title text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.titles SET title = title
        WHERE title = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.titles_delete(title text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.titles WHERE title = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.userprefer_select(userid text DEFAULT NULL)
RETURNS SETOF velveria.userprefer LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.userprefer
    WHERE userid = $1::citext
$$;

CREATE FUNCTION velveria.userprefer_search(userid text DEFAULT NULL, reportin text DEFAULT NULL, ordernames text DEFAULT NULL, ordercourses text DEFAULT NULL, orderlecturers text DEFAULT NULL)
RETURNS SETOF velveria.userprefer LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.userprefer
    WHERE ($1 IS NULL OR userid LIKE $1::citext)
      AND ($2 IS NULL OR reportin LIKE $2::citext)
      AND ($3 IS NULL OR ordernames LIKE $3::citext)
      AND ($4 IS NULL OR ordercourses LIKE $4::citext)
      AND ($5 IS NULL OR orderlecturers LIKE $5::citext)
$$;

CREATE FUNCTION velveria.userprefer_insert(userid text DEFAULT NULL, reportin text DEFAULT NULL, ordernames text DEFAULT NULL, ordercourses text DEFAULT NULL, orderlecturers text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.userprefer (userid, reportin, ordernames, ordercourses, orderlecturers) VALUES ($1, $2, $3, $4, $5) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.userprefer_update(userid text DEFAULT NULL, reportin text DEFAULT NULL, ordernames text DEFAULT NULL, ordercourses text DEFAULT NULL, orderlecturers text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.userprefer SET reportin = $2, ordernames = $3, ordercourses = $4, orderlecturers = $5
        WHERE userid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.userprefer_delete(userid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.userprefer WHERE userid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.userprinters_select(userid text DEFAULT NULL)
RETURNS SETOF velveria.userprinters LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.userprinters
    WHERE userid = $1::citext
$$;

CREATE FUNCTION velveria.userprinters_search(userid text DEFAULT NULL, printername text DEFAULT NULL, netprinter boolean DEFAULT NULL)
RETURNS SETOF velveria.userprinters LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.userprinters
    WHERE ($1 IS NULL OR userid LIKE $1::citext)
      AND ($2 IS NULL OR printername LIKE $2::citext)
      AND ($3 IS NULL OR netprinter = $3)
$$;

CREATE FUNCTION velveria.userprinters_insert(userid text DEFAULT NULL, printername text DEFAULT NULL, netprinter boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.userprinters (userid, printername, netprinter) VALUES ($1, $2, $3) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.userprinters_update(userid text DEFAULT NULL, printername text DEFAULT NULL, netprinter boolean DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.userprinters SET printername = $2, netprinter = $3
        WHERE userid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.userprinters_delete(userid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.userprinters WHERE userid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;

CREATE FUNCTION velveria.users_select(userid text DEFAULT NULL)
RETURNS SETOF velveria.users LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.users
    WHERE userid = $1::citext
$$;

CREATE FUNCTION velveria.users_search(userid text DEFAULT NULL, pkid uuid DEFAULT NULL, schoolid text DEFAULT NULL, profileid text DEFAULT NULL, username text DEFAULT NULL, email text DEFAULT NULL, comment text DEFAULT NULL, password text DEFAULT NULL, passwordquestion text DEFAULT NULL, passwordanswer text DEFAULT NULL, isapproved boolean DEFAULT NULL, lastactivitydate timestamp DEFAULT NULL, lastlogindate timestamp DEFAULT NULL, lastpasswordchangeddate timestamp DEFAULT NULL, creationdate timestamp DEFAULT NULL, isonline boolean DEFAULT NULL, islockedout boolean DEFAULT NULL, lastlockedoutdate timestamp DEFAULT NULL, failedpasswordattemptcount integer DEFAULT NULL, failedpasswordattemptwindowstart timestamp DEFAULT NULL, failedpasswordanswerattemptcount integer DEFAULT NULL, failedpasswordanswerattemptwindowstart timestamp DEFAULT NULL, subgroup text DEFAULT NULL, hallid text DEFAULT NULL, libraryid text DEFAULT NULL)
RETURNS SETOF velveria.users LANGUAGE sql STABLE AS $$
    SELECT * FROM velveria.users
    WHERE ($1 IS NULL OR userid LIKE $1::citext)
      AND ($2 IS NULL OR pkid = $2)
      AND ($3 IS NULL OR schoolid LIKE $3::citext)
      AND ($4 IS NULL OR profileid LIKE $4::citext)
      AND ($5 IS NULL OR username LIKE $5::citext)
      AND ($6 IS NULL OR email LIKE $6::citext)
      AND ($7 IS NULL OR comment LIKE $7::citext)
      AND ($8 IS NULL OR password LIKE $8::citext)
      AND ($9 IS NULL OR passwordquestion LIKE $9::citext)
      AND ($10 IS NULL OR passwordanswer LIKE $10::citext)
      AND ($11 IS NULL OR isapproved = $11)
      AND ($12 IS NULL OR lastactivitydate = $12)
      AND ($13 IS NULL OR lastlogindate = $13)
      AND ($14 IS NULL OR lastpasswordchangeddate = $14)
      AND ($15 IS NULL OR creationdate = $15)
      AND ($16 IS NULL OR isonline = $16)
      AND ($17 IS NULL OR islockedout = $17)
      AND ($18 IS NULL OR lastlockedoutdate = $18)
      AND ($19 IS NULL OR failedpasswordattemptcount = $19)
      AND ($20 IS NULL OR failedpasswordattemptwindowstart = $20)
      AND ($21 IS NULL OR failedpasswordanswerattemptcount = $21)
      AND ($22 IS NULL OR failedpasswordanswerattemptwindowstart = $22)
      AND ($23 IS NULL OR subgroup LIKE $23::citext)
      AND ($24 IS NULL OR hallid LIKE $24::citext)
      AND ($25 IS NULL OR libraryid LIKE $25::citext)
$$;

CREATE FUNCTION velveria.users_insert(userid text DEFAULT NULL, pkid uuid DEFAULT NULL, schoolid text DEFAULT NULL, profileid text DEFAULT NULL, username text DEFAULT NULL, email text DEFAULT NULL, comment text DEFAULT NULL, password text DEFAULT NULL, passwordquestion text DEFAULT NULL, passwordanswer text DEFAULT NULL, isapproved boolean DEFAULT NULL, lastactivitydate timestamp DEFAULT NULL, lastlogindate timestamp DEFAULT NULL, lastpasswordchangeddate timestamp DEFAULT NULL, creationdate timestamp DEFAULT NULL, isonline boolean DEFAULT NULL, islockedout boolean DEFAULT NULL, lastlockedoutdate timestamp DEFAULT NULL, failedpasswordattemptcount integer DEFAULT NULL, failedpasswordattemptwindowstart timestamp DEFAULT NULL, failedpasswordanswerattemptcount integer DEFAULT NULL, failedpasswordanswerattemptwindowstart timestamp DEFAULT NULL, subgroup text DEFAULT NULL, hallid text DEFAULT NULL, libraryid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH i AS (INSERT INTO velveria.users (userid, pkid, schoolid, profileid, username, email, comment, password, passwordquestion, passwordanswer, isapproved, lastactivitydate, lastlogindate, lastpasswordchangeddate, creationdate, isonline, islockedout, lastlockedoutdate, failedpasswordattemptcount, failedpasswordattemptwindowstart, failedpasswordanswerattemptcount, failedpasswordanswerattemptwindowstart, subgroup, hallid, libraryid) VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9, $10, $11, $12, $13, $14, $15, $16, $17, $18, $19, $20, $21, $22, $23, $24, $25) RETURNING 1)
    SELECT count(*)::integer FROM i
$$;

CREATE FUNCTION velveria.users_update(userid text DEFAULT NULL, pkid uuid DEFAULT NULL, schoolid text DEFAULT NULL, profileid text DEFAULT NULL, username text DEFAULT NULL, email text DEFAULT NULL, comment text DEFAULT NULL, password text DEFAULT NULL, passwordquestion text DEFAULT NULL, passwordanswer text DEFAULT NULL, isapproved boolean DEFAULT NULL, lastactivitydate timestamp DEFAULT NULL, lastlogindate timestamp DEFAULT NULL, lastpasswordchangeddate timestamp DEFAULT NULL, creationdate timestamp DEFAULT NULL, isonline boolean DEFAULT NULL, islockedout boolean DEFAULT NULL, lastlockedoutdate timestamp DEFAULT NULL, failedpasswordattemptcount integer DEFAULT NULL, failedpasswordattemptwindowstart timestamp DEFAULT NULL, failedpasswordanswerattemptcount integer DEFAULT NULL, failedpasswordanswerattemptwindowstart timestamp DEFAULT NULL, subgroup text DEFAULT NULL, hallid text DEFAULT NULL, libraryid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH u AS (UPDATE velveria.users SET pkid = $2, schoolid = $3, profileid = $4, username = $5, email = $6, comment = $7, password = $8, passwordquestion = $9, passwordanswer = $10, isapproved = $11, lastactivitydate = $12, lastlogindate = $13, lastpasswordchangeddate = $14, creationdate = $15, isonline = $16, islockedout = $17, lastlockedoutdate = $18, failedpasswordattemptcount = $19, failedpasswordattemptwindowstart = $20, failedpasswordanswerattemptcount = $21, failedpasswordanswerattemptwindowstart = $22, subgroup = $23, hallid = $24, libraryid = $25
        WHERE userid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM u
$$;

CREATE FUNCTION velveria.users_delete(userid text DEFAULT NULL)
RETURNS TABLE (rowcount integer) LANGUAGE sql AS $$
    WITH d AS (DELETE FROM velveria.users WHERE userid = $1::citext RETURNING 1)
    SELECT count(*)::integer FROM d
$$;
