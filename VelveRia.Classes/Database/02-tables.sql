-- Tables of the data classes in VelveRia.Classes/src/Data: one column per MapTo column, typed
-- as the class types it, keyed by the arguments of the table's _SELECT procedure.

CREATE TABLE ilibrary.barcodelen (
    id integer,
    length integer,
    PRIMARY KEY (id)
);

CREATE TABLE ilibrary.biblio (
    bibid citext,
    createdate timestamp,
    lastchangedate timestamp,
    lastchangeuserid citext,
    mediaid citext,
    collectid citext,
    callnmbr1 citext,
    callnmbr2 citext,
    callnmbr3 citext,
    author citext,
    title citext,
    title_remainder citext,
    res_stmt citext,
    topic citext,
    opac_flg boolean,
    PRIMARY KEY (bibid)
);

CREATE TABLE ilibrary.bibliocopy (
    barcodenm citext,
    bibid citext,
    copyid integer,
    createdate timestamp,
    copydesc citext,
    statuscode citext,
    statusbegindate timestamp,
    duebackdate timestamp,
    memberid citext,
    renewalcount integer,
    PRIMARY KEY (barcodenm)
);

CREATE TABLE ilibrary.bibliofield (
    bibid citext,
    tag integer,
    subfield citext,
    fieldid integer,
    fielddata citext,
    PRIMARY KEY (bibid, tag, subfield)
);

CREATE TABLE ilibrary.bibliohold (
    bibid citext,
    copyid integer,
    holdid integer,
    holdbegindate timestamp,
    memberid citext,
    PRIMARY KEY (bibid, copyid, holdid)
);

CREATE TABLE ilibrary.bibliostatus (
    code citext,
    description citext,
    default_flg boolean,
    canchange boolean NOT NULL DEFAULT true,
    PRIMARY KEY (code)
);

CREATE TABLE ilibrary.bibliostatus_hist (
    bibid citext,
    copyid integer,
    status_cd citext,
    statusbegindate timestamp,
    duebackdate timestamp,
    memberid citext,
    renewalcount integer
);

CREATE TABLE ilibrary.checkoutpriv (
    checkid citext,
    typeid citext,
    chklimit integer,
    renlimit integer,
    PRIMARY KEY (checkid, typeid)
);

CREATE TABLE ilibrary.collections (
    collectid citext,
    description citext,
    default_flg boolean,
    daysdue integer,
    dayfine double precision,
    PRIMARY KEY (collectid)
);

CREATE TABLE ilibrary.libraries (
    libraryid citext,
    library citext,
    parentlibrary citext,
    location citext,
    PRIMARY KEY (libraryid)
);

CREATE TABLE ilibrary.librarysetup (
    libraryid citext,
    library_hours citext,
    phone citext,
    holdmax_days integer,
    blockwhendue boolean,
    purgehistory integer,
    PRIMARY KEY (libraryid)
);

CREATE TABLE ilibrary.libusers (
    userid citext,
    circauth boolean,
    circmbrauth boolean,
    catalogauth boolean,
    adminauth boolean,
    reportsauth boolean,
    PRIMARY KEY (userid)
);

CREATE TABLE ilibrary.marcsubtag (
    tag integer,
    subfield citext,
    description citext,
    repeat_flg boolean,
    PRIMARY KEY (tag, subfield)
);

CREATE TABLE ilibrary.marctag (
    tag integer,
    description citext,
    repeat_flg boolean,
    PRIMARY KEY (tag)
);

CREATE TABLE ilibrary.mediatypes (
    mediaid citext,
    description citext,
    default_flg boolean,
    PRIMARY KEY (mediaid)
);

CREATE TABLE ilibrary.members (
    memberid citext,
    membertype citext,
    firstname citext,
    lastname citext,
    othername citext,
    email citext,
    mailaddress citext,
    phone citext,
    isapproved boolean,
    PRIMARY KEY (memberid)
);

CREATE TABLE ilibrary.membertypes (
    typeid citext,
    description citext,
    maxfines integer,
    default_flg boolean,
    PRIMARY KEY (typeid)
);

CREATE TABLE myaccount.academichistory (
    schoolid citext,
    personid citext,
    gpa double precision,
    "timestamp" timestamp,
    PRIMARY KEY (schoolid, personid)
);

CREATE TABLE myaccount.academichistorytrail (
    trailid integer,
    traildate timestamp,
    schoolid citext,
    personid citext,
    gpa double precision,
    "timestamp" timestamp
);

CREATE TABLE myaccount.academicobjectives (
    schoolid citext,
    personid citext,
    termid integer,
    courseid citext,
    objectiveid citext,
    attainmentid citext,
    achievedto double precision,
    "timestamp" timestamp,
    PRIMARY KEY (schoolid, personid, termid, courseid, objectiveid)
);

CREATE TABLE myaccount.academicobjectivestrail (
    trailid integer,
    traildate timestamp,
    schoolid citext,
    personid citext,
    termid integer,
    courseid citext,
    objectiveid citext,
    attainmentid citext,
    achievedto double precision,
    "timestamp" timestamp
);

CREATE TABLE myfinance.additionalstudentfees (
    addfeesid citext,
    studentid citext,
    schoolid citext,
    termid citext,
    amount double precision,
    itemname citext,
    credit boolean,
    PRIMARY KEY (addfeesid, studentid, schoolid, termid)
);

CREATE TABLE myfinance.balanceforward (
    studentid citext,
    schoolid citext,
    amount double precision,
    credit boolean,
    classid citext,
    termid citext,
    PRIMARY KEY (studentid, schoolid)
);

CREATE TABLE myfinance.banks (
    bankid citext,
    schoolid citext,
    bankname citext,
    address citext,
    tel citext,
    PRIMARY KEY (bankid, schoolid)
);

CREATE TABLE myfinance.billinfo (
    schoolid citext,
    info citext,
    PRIMARY KEY (schoolid)
);

CREATE TABLE myfinance.expenses (
    expenseid citext,
    schoolid citext,
    termid citext,
    amount double precision,
    expensetypeid citext,
    descr citext,
    invoiceno citext,
    cashierid citext,
    expensedate timestamp,
    PRIMARY KEY (expenseid, schoolid, termid)
);

CREATE TABLE myfinance.expensetypes (
    expensetypeid citext,
    schoolid citext,
    expensetype citext,
    PRIMARY KEY (expensetypeid, schoolid)
);

CREATE TABLE myfinance.feesexpensematch (
    schoolid citext,
    expensetype citext,
    feesitem citext,
    PRIMARY KEY (schoolid, expensetype)
);

CREATE TABLE myfinance.feespayment (
    paymentid citext,
    studentid citext,
    schoolid citext,
    termid citext,
    amount double precision,
    payee citext,
    paymentas citext,
    paymenttype citext,
    credit boolean,
    paymentdate timestamp,
    receiptno citext,
    cashierid citext,
    balance double precision,
    bankid citext,
    paymentvoucher citext,
    PRIMARY KEY (paymentid, studentid, schoolid, termid)
);

CREATE TABLE myfinance.feespaymentcorrection (
    id citext,
    correctedby citext,
    paymentid citext,
    oldamount double precision,
    oldpaymentdate timestamp,
    receiptno citext,
    newamount double precision,
    changedate timestamp,
    PRIMARY KEY (id)
);

CREATE TABLE myfinance.finsignatures (
    schoolid citext,
    title citext,
    signature bytea,
    contenttype citext,
    descr citext,
    onbill boolean,
    PRIMARY KEY (schoolid)
);

CREATE TABLE myfinance.fundaudit (
    auditid citext,
    effectedby citext,
    audittype citext,
    paymentid citext,
    oldamount double precision,
    oldrecorddate timestamp,
    receiptno citext,
    newamount double precision,
    changedate timestamp,
    comments citext,
    PRIMARY KEY (auditid)
);

CREATE TABLE myfinance.fundbalforward (
    studentid citext,
    schoolid citext,
    amount double precision,
    credit boolean,
    classid citext,
    termid citext,
    PRIMARY KEY (studentid, schoolid)
);

CREATE TABLE myfinance.fundbillinfo (
    schoolid citext,
    info citext,
    PRIMARY KEY (schoolid)
);

CREATE TABLE myfinance.fundexpenses (
    expenseid citext,
    schoolid citext,
    termid citext,
    amount double precision,
    expensetypeid citext,
    descr citext,
    invoiceno citext,
    cashierid citext,
    expensedate timestamp,
    PRIMARY KEY (expenseid, schoolid, termid)
);

CREATE TABLE myfinance.fundexptypes (
    expensetypeid citext,
    schoolid citext,
    expensetype citext,
    PRIMARY KEY (expensetypeid, schoolid)
);

CREATE TABLE myfinance.fundincomepay (
    paymentid citext,
    schoolid citext,
    termid citext,
    amount double precision,
    paymenttypeid citext,
    descr citext,
    receiptno citext,
    cashierid citext,
    paymentdate timestamp,
    PRIMARY KEY (paymentid, schoolid, termid)
);

CREATE TABLE myfinance.fundpayment (
    paymentid citext,
    studentid citext,
    schoolid citext,
    termid citext,
    amount double precision,
    payee citext,
    paymentas citext,
    paymenttype citext,
    paymentdate timestamp,
    receiptno citext,
    cashierid citext,
    balance double precision,
    bankid citext,
    paymentvoucher citext,
    PRIMARY KEY (paymentid, studentid, schoolid, termid)
);

CREATE TABLE myfinance.fundsign (
    schoolid citext,
    title citext,
    signature bytea,
    contenttype citext,
    descr citext,
    onbill boolean,
    PRIMARY KEY (schoolid)
);

CREATE TABLE myfinance.itemizedbalanceforward (
    studentid citext,
    schoolid citext,
    feesitemid citext,
    itemdesc citext,
    amount double precision,
    PRIMARY KEY (studentid, schoolid, feesitemid)
);

CREATE TABLE myfinance.itemizedfeespayments (
    schoolid citext,
    studentid citext,
    feesitemid citext,
    termid citext,
    amount double precision,
    paid double precision,
    datepaid timestamp,
    receiptno citext,
    PRIMARY KEY (schoolid, studentid, feesitemid)
);

CREATE TABLE myfinance.itemizedfeespaymentsrpt (
    itemid citext,
    schoolid citext,
    studentid citext,
    feesitemid citext,
    itemdesc citext,
    termid citext,
    amount double precision,
    receiptno citext,
    datepaid timestamp,
    paid double precision,
    PRIMARY KEY (itemid, schoolid, studentid)
);

CREATE TABLE myfinance.itemizedfundbf (
    studentid citext,
    schoolid citext,
    feesitemid citext,
    itemdesc citext,
    amount double precision,
    PRIMARY KEY (studentid, schoolid, feesitemid)
);

CREATE TABLE myfinance.itemizedfundpayments (
    schoolid citext,
    studentid citext,
    feesitemid citext,
    termid citext,
    amount double precision,
    paid double precision,
    datepaid timestamp,
    receiptno citext,
    PRIMARY KEY (schoolid, studentid, feesitemid, termid)
);

CREATE TABLE myfinance.itemizedfundpaymentsrpt (
    itemid citext,
    schoolid citext,
    studentid citext,
    termid citext,
    feesitemid citext,
    itemdesc citext,
    amount double precision,
    receiptno citext,
    datepaid timestamp,
    paid double precision,
    PRIMARY KEY (itemid, schoolid, studentid, termid)
);

CREATE TABLE myfinance.otherpayment (
    paymentid citext,
    schoolid citext,
    termid citext,
    amount double precision,
    paymenttypeid citext,
    descr citext,
    receiptno citext,
    cashierid citext,
    paymentdate timestamp,
    PRIMARY KEY (paymentid, schoolid, termid)
);

CREATE TABLE myfinance.paymentsettings (
    schoolid citext,
    allowbackdate boolean,
    allowfuturedate boolean,
    itemized boolean,
    PRIMARY KEY (schoolid)
);

CREATE TABLE myfinance.permitdetails (
    schoolid citext,
    termid citext,
    studentid citext,
    permitno citext,
    permitdate timestamp,
    expiry timestamp,
    type citext,
    PRIMARY KEY (schoolid, studentid)
);

CREATE TABLE pupil.guardian (
    studentid citext,
    schoolid citext,
    title citext,
    guardname citext,
    gender citext,
    maritalstatus citext,
    countryid citext,
    guardtype citext,
    occupation citext,
    workphone citext,
    homephone citext,
    address citext,
    email citext,
    highesteducationid citext,
    religion citext,
    PRIMARY KEY (studentid, schoolid)
);

CREATE TABLE pupil.students (
    studentid citext,
    schoolid citext,
    surname citext,
    firstname citext,
    othername citext,
    gender citext,
    dob timestamp,
    pob citext,
    postaddress citext,
    email citext,
    phoneno citext,
    passportno citext,
    nationalidcardno citext,
    religion citext,
    denomination citext,
    maritalstatus citext,
    doa timestamp,
    accountno citext,
    healthstatus citext,
    dormid citext,
    houseid citext,
    programid citext,
    countryid citext,
    languageid citext,
    cityid citext,
    placementtest double precision,
    notes citext,
    prevsch citext,
    prevclass citext,
    firsttermid citext,
    firstclassid citext,
    scholarshipid citext,
    image bytea,
    contenttype citext,
    graduated boolean,
    graddate timestamp,
    createdate timestamp,
    disabilities citext,
    bloodgroup citext,
    specialneed citext,
    PRIMARY KEY (studentid, schoolid)
);

CREATE TABLE velveria.academic_remarks (
    remarkid citext,
    schoolid citext,
    aggregatefrom numeric,
    aggregateto numeric,
    remark citext,
    classgroupid citext,
    PRIMARY KEY (remarkid, schoolid)
);

CREATE TABLE velveria.assessment (
    assessment_id citext,
    exam_id citext,
    date timestamp,
    marks numeric,
    student_id citext,
    year_id citext,
    school_id citext,
    courseid citext,
    termid citext,
    PRIMARY KEY (assessment_id, student_id, school_id, courseid, termid)
);

CREATE TABLE velveria.attendance (
    attendanceid citext,
    schoolid citext,
    studentid citext,
    classid citext,
    termid citext,
    present boolean,
    date timestamp,
    PRIMARY KEY (attendanceid, schoolid, studentid, classid)
);

CREATE TABLE velveria.city (
    cityid citext,
    city citext,
    countryid citext,
    PRIMARY KEY (cityid)
);

CREATE TABLE velveria.classassessmentdetails (
    schoolid citext,
    studentid citext,
    scoretypeid citext,
    classid citext,
    subjectid citext,
    termid citext,
    scoretotal double precision,
    PRIMARY KEY (schoolid, studentid, scoretypeid, classid, subjectid, termid)
);

CREATE TABLE velveria.classassessments (
    assessmentid citext,
    schoolid citext,
    studentid citext,
    examtypeid citext,
    classid citext,
    subjectid citext,
    termid citext,
    mark double precision,
    assessmentdate timestamp,
    PRIMARY KEY (assessmentid, schoolid, studentid, examtypeid, classid, subjectid, termid)
);

CREATE TABLE velveria.classassessmentsummary (
    schoolid citext,
    studentid citext,
    termid citext,
    classid citext,
    subjectid citext,
    totalmarks double precision,
    grade citext,
    classposition citext,
    levelposition citext,
    remarks citext,
    PRIMARY KEY (schoolid, studentid, termid, classid, subjectid)
);

CREATE TABLE velveria.classcategory (
    categoryid citext,
    schoolid citext,
    description citext,
    groupid citext,
    PRIMARY KEY (categoryid, schoolid)
);

CREATE TABLE velveria.classes (
    classid citext,
    schoolid citext,
    classname citext,
    programid citext,
    categoryid citext,
    teacherid citext,
    idformat citext,
    sortindex integer,
    PRIMARY KEY (classid, schoolid)
);

CREATE TABLE velveria.classesteacherhistory (
    classid citext,
    schoolid citext,
    termid citext,
    teacherid citext,
    PRIMARY KEY (classid, schoolid, termid)
);

CREATE TABLE velveria.classexams (
    exam_id citext,
    class_id citext,
    examtype_id citext,
    exam_name citext,
    year_id citext,
    school_id citext,
    PRIMARY KEY (exam_id, school_id)
);

CREATE TABLE velveria.classgroups (
    groupid citext,
    schoolid citext,
    description citext,
    PRIMARY KEY (groupid, schoolid)
);

CREATE TABLE velveria.classrooms (
    schoolid citext,
    roomid citext,
    title citext,
    descr citext,
    noseats integer,
    availclasses integer,
    PRIMARY KEY (schoolid, roomid)
);

CREATE TABLE velveria.classsubject (
    classsubjid citext,
    schoolid citext,
    classid citext,
    subjectid citext,
    PRIMARY KEY (classsubjid, schoolid)
);

CREATE TABLE velveria.course (
    coursename citext,
    courseid citext,
    schoolid citext,
    PRIMARY KEY (courseid, schoolid)
);

CREATE TABLE velveria.coursesteachers (
    id citext,
    school_id citext,
    course_id citext,
    teacher_id citext,
    year_id citext,
    class_id citext,
    PRIMARY KEY (id, school_id, course_id, teacher_id)
);

CREATE TABLE velveria.denomination (
    id integer GENERATED BY DEFAULT AS IDENTITY,
    relid integer,
    denomination citext,
    sortorder integer,
    PRIMARY KEY (id)
);

CREATE TABLE velveria.disciplines (
    schoolid citext,
    disciplineid citext,
    discipline citext,
    PRIMARY KEY (schoolid, disciplineid)
);

CREATE TABLE velveria.disciplinesubjects (
    schoolid citext,
    disciplineid citext,
    subjectid citext,
    PRIMARY KEY (schoolid, disciplineid, subjectid)
);

CREATE TABLE velveria.dormitory (
    dormid citext,
    schoolid citext,
    dormitory citext,
    housemaster citext,
    idformat citext,
    PRIMARY KEY (dormid, schoolid)
);

CREATE TABLE velveria.eduprograms (
    schoolid citext,
    programid citext,
    programname citext,
    programcode citext,
    idformat citext,
    PRIMARY KEY (schoolid, programid)
);

CREATE TABLE velveria.emergencycontact (
    studentid citext,
    schoolid citext,
    title citext,
    contactname citext,
    phone citext,
    email citext,
    countryid citext,
    notes citext,
    PRIMARY KEY (studentid, schoolid)
);

CREATE TABLE velveria.exammarks (
    exammarksid citext,
    examtotalmark numeric,
    schoolid citext,
    courseid citext,
    termid citext,
    examtypeid citext,
    PRIMARY KEY (exammarksid, schoolid)
);

CREATE TABLE velveria.examtypes (
    examtypeid citext,
    examtype citext,
    schoolid citext,
    percentage numeric,
    scoretypeid citext,
    classgroupid citext,
    sortindex integer,
    PRIMARY KEY (examtypeid, schoolid)
);

CREATE TABLE velveria.exemptions (
    schoolid citext,
    studentid citext,
    termid citext,
    classid citext,
    subjectid citext,
    PRIMARY KEY (schoolid, studentid, termid, classid, subjectid)
);

CREATE TABLE velveria.externalexams (
    examid citext,
    schoolid citext,
    examname citext,
    organisedby citext,
    notes citext,
    PRIMARY KEY (examid, schoolid)
);

CREATE TABLE velveria.feesitems (
    feesitemid citext,
    schoolid citext,
    itemname citext,
    descr citext,
    priority citext,
    PRIMARY KEY (feesitemid, schoolid)
);

CREATE TABLE velveria.feessetup (
    feesid citext,
    schoolid citext,
    feesitemid citext,
    termid citext,
    classid citext,
    boarding boolean,
    amount double precision,
    PRIMARY KEY (feesid, schoolid, termid, classid, boarding)
);

CREATE TABLE velveria.fundincometypes (
    typeid citext,
    schoolid citext,
    type citext,
    PRIMARY KEY (typeid, schoolid)
);

CREATE TABLE velveria.funditems (
    feesitemid citext,
    schoolid citext,
    itemname citext,
    descr citext,
    priority citext,
    PRIMARY KEY (feesitemid, schoolid)
);

CREATE TABLE velveria.fundsetup (
    fundid citext,
    schoolid citext,
    termid citext,
    feesitemid citext,
    amount double precision,
    PRIMARY KEY (fundid, schoolid, termid, feesitemid)
);

CREATE TABLE velveria.fundtitle (
    schoolid citext,
    title citext,
    PRIMARY KEY (schoolid)
);

CREATE TABLE velveria.genaudit (
    auditid citext,
    effectedby citext,
    fieldaffect citext,
    action citext,
    actiondetails citext,
    effecteddate timestamp,
    PRIMARY KEY (auditid)
);

CREATE TABLE velveria.genexammarks (
    schoolid citext,
    studentid citext,
    termid citext,
    examid citext,
    classid citext,
    marks double precision,
    classposition citext,
    levelposition citext,
    PRIMARY KEY (schoolid, studentid, termid, examid)
);

CREATE TABLE velveria.genexamsetup (
    schoolid citext,
    examid citext,
    termid citext,
    examname citext,
    totalmarks double precision,
    ontermreport boolean,
    PRIMARY KEY (schoolid, examid)
);

CREATE TABLE velveria.genexamtitle (
    schoolid citext,
    reporttitle citext,
    PRIMARY KEY (schoolid)
);

CREATE TABLE velveria.grades (
    gradeid citext,
    courseid citext,
    studentid citext,
    classid citext,
    academicyearid citext,
    termid citext,
    schoolid citext,
    totalmark numeric,
    grade citext,
    PRIMARY KEY (gradeid, schoolid)
);

CREATE TABLE velveria.gradingsystem (
    gradeid citext,
    schoolid citext,
    marksfrom numeric,
    marksto numeric,
    grade citext,
    points smallint,
    remark citext,
    classgroupid citext,
    PRIMARY KEY (gradeid, schoolid)
);

CREATE TABLE velveria.idformat (
    idtype citext,
    schoolid citext,
    idformat citext,
    idlength integer,
    PRIMARY KEY (idtype, schoolid)
);

CREATE TABLE velveria.importsetup (
    schoolid citext,
    tablename citext,
    columns citext,
    PRIMARY KEY (schoolid, tablename)
);

CREATE TABLE velveria.language (
    languageid citext,
    language citext,
    PRIMARY KEY (languageid)
);

CREATE TABLE velveria.levels (
    levelname citext,
    levelid citext,
    schoolid citext,
    PRIMARY KEY (levelid, schoolid)
);

CREATE TABLE velveria.lic (
    id integer,
    regname citext,
    lictype citext,
    timetype citext,
    "time" integer,
    timpdata citext,
    fsetdata citext,
    PRIMARY KEY (id)
);

CREATE TABLE velveria.logitems (
    eventid integer GENERATED BY DEFAULT AS IDENTITY,
    logdatetime timestamp,
    source citext,
    message citext,
    form citext,
    querystring citext,
    targetsite citext,
    stacktrace citext,
    referer citext,
    PRIMARY KEY (eventid)
);

CREATE TABLE velveria.nexttermbegins (
    schoolid citext,
    termid citext,
    begindate timestamp,
    PRIMARY KEY (schoolid, termid)
);

CREATE TABLE velveria.optcomponents (
    compid citext,
    component citext,
    PRIMARY KEY (compid)
);

CREATE TABLE velveria.optcompsetup (
    schoolid citext,
    compid citext,
    enabled boolean,
    PRIMARY KEY (schoolid, compid)
);

CREATE TABLE velveria.overalllevelsummary (
    schoolid citext,
    studentid citext,
    termid citext,
    classid citext,
    totalmarks double precision,
    overallclasspos citext,
    overalllevelpos citext,
    catid citext,
    PRIMARY KEY (schoolid, studentid, termid)
);

CREATE TABLE velveria.parentchildren (
    schoolid citext,
    parentuserid citext,
    studentid citext,
    assigneddate timestamp,
    PRIMARY KEY (schoolid, parentuserid, studentid)
);

CREATE TABLE velveria.paymenttypes (
    typeid citext,
    schoolid citext,
    type citext,
    PRIMARY KEY (typeid, schoolid)
);

CREATE TABLE velveria.permitsetup (
    schoolid citext,
    percentage numeric,
    expiry timestamp,
    PRIMARY KEY (schoolid)
);

CREATE TABLE velveria.prevterm (
    schoolid citext,
    termid citext,
    PRIMARY KEY (schoolid)
);

CREATE TABLE velveria.profiles (
    profileid citext,
    desiredname citext,
    linkpath citext,
    seenbyadmin boolean,
    PRIMARY KEY (profileid)
);

CREATE TABLE velveria.reciepttemplates (
    id citext,
    name citext,
    path citext,
    itemizedpath citext,
    previewpic bytea,
    itemizepreviewdpic bytea,
    contenttype citext,
    itemizedcontenttype citext,
    dimension citext,
    notes citext,
    forfees boolean,
    PRIMARY KEY (id)
);

CREATE TABLE velveria.religion (
    id integer GENERATED BY DEFAULT AS IDENTITY,
    religion citext,
    sortorder integer,
    PRIMARY KEY (id)
);

CREATE TABLE velveria.remarks (
    remarkid citext,
    schoolid citext,
    remarkname citext,
    descr citext,
    reportshow boolean,
    classgroupid citext,
    canedit boolean,
    PRIMARY KEY (remarkid, schoolid)
);

CREATE TABLE velveria.remarksdetails (
    detailid citext,
    remarkid citext,
    remark citext,
    default_flg boolean,
    PRIMARY KEY (detailid, remarkid)
);

CREATE TABLE velveria.reportformat (
    format citext,
    id integer,
    descr citext,
    PRIMARY KEY (format)
);

CREATE TABLE velveria.scholarships (
    scholarshipid citext,
    schoolid citext,
    name citext,
    sponsor citext,
    sponsoraddress citext,
    descr citext,
    PRIMARY KEY (scholarshipid, schoolid)
);

CREATE TABLE velveria.scholarshipwaivinglist (
    waivingid citext,
    schoolid citext,
    scholarshipid citext,
    feesitemid citext,
    percentage numeric,
    PRIMARY KEY (waivingid, schoolid)
);

CREATE TABLE velveria.school (
    schoolid citext,
    name citext,
    head citext,
    address citext,
    email citext,
    phoneno citext,
    place citext,
    countryid citext,
    themeid citext,
    generateid boolean,
    initials citext,
    logo bytea,
    contenttype citext,
    feesreceipttempid citext,
    otherpmtreceipttempid citext,
    PRIMARY KEY (schoolid)
);

CREATE TABLE velveria.schoolyear (
    schoolid citext,
    yearid citext,
    academicyear citext,
    abbrev citext,
    iscurrent boolean,
    PRIMARY KEY (schoolid, yearid)
);

CREATE TABLE velveria.scoretypes (
    scoretypeid citext,
    schoolid citext,
    scoretype citext,
    percentage numeric,
    classgroupid citext,
    sortindex integer,
    PRIMARY KEY (scoretypeid, schoolid)
);

CREATE TABLE velveria.signatures (
    signid citext,
    schoolid citext,
    title citext,
    signature bytea,
    contenttype citext,
    descr citext,
    terminalreport boolean,
    PRIMARY KEY (signid, schoolid)
);

CREATE TABLE velveria.staff (
    teacherid citext,
    schoolid citext,
    personalid citext,
    surname citext,
    firstname citext,
    othernames citext,
    gender citext,
    status citext,
    jobtitle citext,
    residence citext,
    hiredate timestamp,
    religion citext,
    maritalstatus citext,
    phone citext,
    postaddress citext,
    email citext,
    healthstatus citext,
    countryid citext,
    image bytea,
    contenttype citext,
    titleid integer,
    perviousname citext,
    birthdate timestamp,
    birthplace citext,
    ssnitno citext,
    positionid citext,
    ssnitname citext,
    regno citext,
    qualificationid integer,
    emergencyid citext,
    deleted boolean,
    PRIMARY KEY (teacherid, schoolid)
);

CREATE TABLE velveria.staffattendance (
    attendanceid citext,
    schoolid citext,
    teacherid citext,
    termid citext,
    present boolean,
    date timestamp,
    PRIMARY KEY (attendanceid, schoolid, teacherid)
);

CREATE TABLE velveria.staffemergency (
    staffid citext,
    schoolid citext,
    title citext,
    contactname citext,
    phone citext,
    email citext,
    countryid citext,
    notes citext,
    PRIMARY KEY (staffid, schoolid)
);

CREATE TABLE velveria.staffpositions (
    posid citext,
    schoolid citext,
    "position" citext,
    teach boolean,
    PRIMARY KEY (posid, schoolid)
);

CREATE TABLE velveria.stdidformat (
    schoolid citext,
    idformat citext,
    idlength integer,
    genid boolean,
    PRIMARY KEY (schoolid)
);

CREATE TABLE velveria.stdpicrptsettings (
    settingid citext,
    schoold citext,
    reportname citext,
    showpic boolean,
    PRIMARY KEY (settingid, schoold, reportname)
);

CREATE TABLE velveria.studentbehavioralremarks (
    schoolid citext,
    studentid citext,
    remarkdetailid citext,
    termid citext,
    PRIMARY KEY (schoolid, studentid, remarkdetailid, termid)
);

CREATE TABLE velveria.studentclasses (
    studentid citext,
    schoolid citext,
    classid citext,
    termid citext,
    dateassigned timestamp,
    dormid citext,
    scholarshipid citext,
    PRIMARY KEY (studentid, schoolid, termid)
);

CREATE TABLE velveria.studentexternalexams (
    examid citext,
    studentid citext,
    schoolid citext,
    extexamid citext,
    location citext,
    examdate timestamp,
    comment citext,
    PRIMARY KEY (examid, studentid, schoolid)
);

CREATE TABLE velveria.studentextexamsdetails (
    examid citext,
    stdextexamid citext,
    subjectid citext,
    grade citext,
    remark citext,
    PRIMARY KEY (examid, stdextexamid)
);

CREATE TABLE velveria.studentstatuses (
    stdstatusid citext,
    statusid citext,
    studentid citext,
    termid citext,
    effectivefrom timestamp,
    expiry timestamp,
    notes citext,
    PRIMARY KEY (stdstatusid, statusid, studentid)
);

CREATE TABLE velveria.studentstatussetup (
    statusid citext,
    schoolid citext,
    statusname citext,
    isdefault boolean,
    descr citext,
    allow_reg boolean,
    PRIMARY KEY (statusid, schoolid)
);

CREATE TABLE velveria.studyoptions (
    optionid citext,
    schoolid citext,
    optionname citext,
    PRIMARY KEY (optionid, schoolid)
);

CREATE TABLE velveria.subcategory (
    subcatid citext,
    schoolid citext,
    category citext,
    sortindex integer,
    PRIMARY KEY (subcatid, schoolid)
);

CREATE TABLE velveria.subjects (
    subjectid citext,
    schoolid citext,
    subjectname citext,
    abbrev citext,
    sindex integer,
    subattestname citext,
    subcat citext,
    PRIMARY KEY (subjectid, schoolid)
);

CREATE TABLE velveria.sysemailfrom (
    recid citext,
    email citext,
    password citext,
    host citext,
    displayname citext,
    port citext,
    enssl boolean,
    defacc boolean,
    PRIMARY KEY (recid)
);

CREATE TABLE velveria.sysemailto (
    recid citext,
    email citext,
    instemail citext,
    description citext,
    defaccount boolean,
    PRIMARY KEY (recid)
);

CREATE TABLE velveria.term (
    termid citext,
    schoolid citext,
    yearid citext,
    termname citext,
    beginningdate timestamp,
    endingdate timestamp,
    iscurrent boolean,
    sortindex integer,
    PRIMARY KEY (termid, schoolid, yearid)
);

CREATE TABLE velveria.termreptemplates (
    id citext,
    name citext,
    path citext,
    bulkpath citext,
    previewpic bytea,
    contenttype citext,
    notes citext,
    PRIMARY KEY (id)
);

CREATE TABLE velveria.termrptsetting (
    id integer,
    repid citext,
    genexam boolean,
    PRIMARY KEY (id)
);

CREATE TABLE velveria.themes (
    theme_id citext,
    name citext,
    themeid citext GENERATED ALWAYS AS (theme_id) STORED,
    theme citext GENERATED ALWAYS AS (name) STORED,
    PRIMARY KEY (theme_id)
);

CREATE TABLE velveria.titles (
    title citext,
    id integer GENERATED BY DEFAULT AS IDENTITY,
    PRIMARY KEY (title)
);

CREATE TABLE velveria.userprefer (
    userid citext,
    reportin citext,
    ordernames citext,
    ordercourses citext,
    orderlecturers citext,
    PRIMARY KEY (userid)
);

CREATE TABLE velveria.userprinters (
    userid citext,
    printername citext,
    netprinter boolean,
    PRIMARY KEY (userid)
);

CREATE TABLE velveria.users (
    userid citext,
    pkid uuid,
    schoolid citext,
    profileid citext,
    username citext,
    email citext,
    comment citext,
    password citext,
    passwordquestion citext,
    passwordanswer citext,
    isapproved boolean,
    lastactivitydate timestamp,
    lastlogindate timestamp,
    lastpasswordchangeddate timestamp,
    creationdate timestamp,
    isonline boolean,
    islockedout boolean,
    lastlockedoutdate timestamp,
    failedpasswordattemptcount integer,
    failedpasswordattemptwindowstart timestamp,
    failedpasswordanswerattemptcount integer,
    failedpasswordanswerattemptwindowstart timestamp,
    subgroup citext,
    hallid citext,
    libraryid citext,
    PRIMARY KEY (userid)
);

-- Tables that only the pages' own SQL reads (lookup lists).
CREATE TABLE velveria.country (
    countryid citext PRIMARY KEY,
    country citext
);

CREATE TABLE velveria.educationlevel (
    id citext PRIMARY KEY,
    level citext
);

CREATE TABLE velveria.studentreports (
    reportname citext PRIMARY KEY
);

CREATE TABLE ischool.permitexam (
    permitcode citext PRIMARY KEY
);
