-- BriraTo database schema for PostgreSQL (database OfficeSys_v1), in place of the SQL Server
-- database the program was written for. Loaded by db/setup.sh after stubs/sqlserver/tsql.sql.
--
-- Tables and columns are those that the SQL of parts 001, 003 and 005 reads and writes; types
-- follow the reader calls on them (GetByte/GetInt16 -> smallint, GetInt64 -> bigint, GetDouble ->
-- double precision, GetDateTime -> timestamp, GetString -> text) and the values the code compares
-- them with. Names are unquoted, so PostgreSQL folds them to lower case as it does the code's SQL.
-- Text columns are citext: SQL Server compares text without regard to case (user ids, names,
-- codes typed by a person), and the code relies on that.
-- No table has an identity column: the code numbers its rows itself (Max(...)+1).

CREATE EXTENSION IF NOT EXISTS citext;

CREATE TABLE intactpagesetupenvironment (
    setupfor                 citext,
    paperwidth               smallint,
    paperheight              smallint,
    paperkind                smallint,
    landscape                smallint,
    margineleft              double precision,
    margineright             double precision,
    marginetop               double precision,
    marginebuttom            double precision,
    PRIMARY KEY (setupfor)
);

CREATE TABLE nps_predetails (
    empid                    bigint,
    balmon                   smallint,
    balyear                  smallint,
    basicpay                 double precision,
    da                       double precision,
    paidwithbillid           citext
);

CREATE TABLE p_academicbackground (
    registration_no          bigint,
    srno                     smallint,
    examination              citext,
    inyear                   smallint,
    board                    citext,
    subject                  citext,
    rollnumber               citext,
    totmarks                 smallint,
    obtmarks                 smallint
);

CREATE TABLE p_additionalcharges (
    registration_no          bigint,
    part_seq_no              smallint,
    v_type                   smallint,
    installment_no           smallint,
    fh_code                  citext,
    amount                   double precision,
    isinper                  smallint,
    comments                 citext,
    sessioncode              smallint
);

CREATE TABLE p_amountinfh (
    sessioncode              smallint,
    v_type                   smallint,
    fh_code                  citext,
    coursecode               citext,
    part_seq_no              smallint,
    installment_no           smallint,
    amt_charges              double precision,
    gender                   citext,
    category                 citext,
    enrolltype               citext
);

CREATE TABLE p_amountonsubject (
    sessioncode              smallint,
    v_type                   smallint,
    fh_code                  citext,
    coursecode               citext,
    part_seq_no              smallint,
    installment_no           smallint,
    amt_charges              double precision,
    gender                   citext,
    category                 citext,
    enrolltype               citext,
    subjectcode              citext
);

CREATE TABLE p_bankchalan (
    chalanno                 bigint,
    chalan_date              timestamp,
    v_type                   smallint,
    vouchername              citext,
    finyearcode              smallint,
    sessioncode              smallint,
    sessionname              citext,
    registration_no          bigint,
    coursecode               citext,
    coursename               citext,
    part_seq_no              smallint,
    partname                 citext,
    studentname              citext,
    fathername               citext,
    dob                      timestamp,
    installment_no           smallint,
    installment_noto         smallint,
    chalanamount             double precision,
    amountinword             citext,
    paystatus                citext,
    remark                   citext,
    usercode                 citext,
    -- Unpaid: the challan inserts leave these out; 01-Jan-2000 is the PayDate that stands for
    -- none (Show Chalan Details' export says so).
    paidamount               double precision DEFAULT 0,
    paydate                  timestamp DEFAULT '2000-01-01',
    payrefid                 citext DEFAULT ''
);

CREATE TABLE p_category (
    categoryname             citext,
    seqno                    smallint,
    active                   citext,
    PRIMARY KEY (categoryname)
);

CREATE TABLE p_charactercertificate (
    registration_no          bigint,
    issuedate                timestamp,
    sessioncode              smallint,
    usercode                 citext
);

CREATE TABLE p_chequeddinfo (
    finyearcode              smallint,
    vtype                    smallint,
    vno                      bigint,
    paytype                  citext,
    cheqddno                 citext,
    dated                    timestamp,
    bankname                 citext,
    infavorof                citext
);

CREATE TABLE p_concession (
    registration_no          bigint,
    part_seq_no              smallint,
    v_type                   smallint,
    installment_no           smallint,
    fh_code                  citext,
    concession               double precision,
    isconinper               smallint,
    comments                 citext,
    sessioncode              smallint
);

CREATE TABLE p_course (
    coursecode               citext,
    course_desc              citext,
    active                   citext,
    selffinanced             citext,
    universitycode           citext,
    conducttype              citext,
    issemestersys            citext,
    PRIMARY KEY (coursecode)
);

CREATE TABLE p_course_part (
    coursecode               citext,
    part                     citext,
    part_seq_no              smallint,
    feebookno                smallint,
    feebooknop               smallint,
    noofcpapers              smallint,
    noofopapers              smallint,
    printsubjectsonvoucher   smallint,
    PRIMARY KEY (coursecode, part_seq_no)
);

CREATE TABLE p_course_subject (
    coursecode               citext,
    part_seq_no              smallint,
    semesterno               smallint,
    subjectcode              citext,
    seqno                    smallint,
    subjectname              citext,
    ispracticalsubject       citext,
    isactive                 citext
);

CREATE TABLE p_course_voucher (
    coursecode               citext,
    enrollmenttype           citext,
    v_type                   smallint
);

CREATE TABLE p_dailyattendanceentry (
    attendancedate           timestamp,
    regno                    bigint
);

CREATE TABLE p_defaultvalue (
    defvalue                 citext,
    field                    citext,
    PRIMARY KEY (field)
);

CREATE TABLE p_documentssubmitted (
    registration_no          bigint,
    doccodeseq               smallint
);

CREATE TABLE p_dssinfoofstudent (
    registration_no          bigint,
    p_occupation             citext,
    p_designation            citext,
    p_address                citext,
    p_location               citext,
    p_city                   citext,
    p_state                  citext,
    pin                      citext,
    p_contactno1             citext,
    p_contactno2             citext,
    mediatolearn             citext,
    previousschool           citext,
    annualincome             bigint,
    category                 citext
);

CREATE TABLE p_environmentsetup (
    fieldvalue               citext,
    u_id                     citext,
    fielddetail              citext,
    PRIMARY KEY (u_id, fielddetail)
);

CREATE TABLE p_exammarks (
    examseqid                bigint,
    subjectcode              citext,
    registration_no          bigint,
    present                  citext,
    obtmarks                 double precision
);

CREATE TABLE p_exams (
    examseqid                bigint,
    sessioncode              smallint,
    examname                 citext,
    examtype                 citext,
    coursecode               citext,
    part_seq_no              smallint,
    PRIMARY KEY (examseqid)
);

CREATE TABLE p_examsubjects (
    examseqid                bigint,
    subjectcode              citext,
    maxmarks                 double precision,
    passingmarks             double precision,
    examdate                 timestamp
);

CREATE TABLE p_feeadjustment (
    sessioncode              smallint,
    registration_no          bigint,
    v_type                   smallint,
    installment_no           smallint,
    fh_code                  citext,
    amt_charges              double precision
);

CREATE TABLE p_feedestribution (
    colid                    citext,
    coltitle                 citext,
    seqno                    smallint,
    colwidth                 integer
);

CREATE TABLE p_feedistributionexp (
    colid                    citext,
    th_id                    citext,
    th_narration             citext,
    isvisible                citext,
    isroundoff               citext,
    effectedvouchertypecode  smallint,
    coursecode               citext,
    partseqno                smallint,
    expression               citext
);

CREATE TABLE p_feeheads (
    fh_code                  citext,
    fh_desc                  citext,
    fh_type                  citext,
    active                   citext,
    PRIMARY KEY (fh_code)
);

CREATE TABLE p_feevoucher (
    finyearcode              smallint,
    bookno                   smallint,
    vsrno                    bigint,
    v_no                     bigint,
    v_type                   smallint,
    v_date                   timestamp,
    sessioncode              smallint,
    coursecode               citext,
    part_seq_no              smallint,
    registration_no          bigint,
    installment_no           smallint,
    installment_noto         smallint,
    usercode                 citext,
    lastdateofupdation       timestamp,
    createtimestamp          timestamp,
    flag                     citext,
    narration                citext
);

CREATE TABLE p_feevoucherdetails (
    v_no                     bigint,
    v_type                   smallint,
    seq_no                   smallint,
    fh_code                  citext,
    amt_deposited            double precision
);

CREATE TABLE p_fh_invoucher (
    sessioncode              smallint,
    v_type                   smallint,
    fh_code                  citext,
    sequence_no              smallint,
    grouptitle               citext,
    groupseqno               smallint
);

CREATE TABLE p_formsale (
    finyearcode              smallint,
    bookno                   smallint,
    vsrno                    bigint,
    v_no                     bigint,
    v_type                   smallint,
    v_date                   timestamp,
    sessioncode              smallint,
    formtypecode             citext,
    formnoprefix             citext,
    form_no                  bigint,
    coursecode               citext,
    part_seq_no              smallint,
    amount                   double precision,
    candidatename            citext,
    fathername               citext,
    contactnos               citext,
    usercode                 citext,
    lastdateofupdation       timestamp,
    createtimestamp          timestamp,
    formsubmitted            citext,
    submitedbyusercode       citext,
    submissiondate           timestamp,
    interviewapplicable      citext,
    iscounseling             citext,
    counselingdate           timestamp,
    istestexam               citext,
    testexamdate             timestamp,
    noofminutes              smallint,
    flag                     citext,
    marksper_h               double precision,
    preschool_h              citext,
    marksper_i               double precision,
    preschool_i              citext,
    marksper_g               double precision,
    preschool_g              citext,
    rollno                   bigint,
    gender                   citext,
    category                 citext,
    testmarks                smallint,
    nameinlistno             bigint,
    enrolltype               citext,
    aadhaarno                citext,
    mothername               citext,
    dob                      timestamp
);

CREATE TABLE p_formtype (
    formtypecode             citext,
    formtypedesc             citext,
    formnoprefix             citext,
    price                    double precision,
    interviewapplicable      citext,
    active                   citext,
    PRIMARY KEY (formtypecode)
);

CREATE TABLE p_hostelmaster (
    hostelname               citext,
    roomno                   citext,
    bedno                    citext,
    status                   citext,
    allotedtoreg             bigint,
    alloteddate              timestamp
);

CREATE TABLE p_installment (
    sessioncode              smallint,
    v_type                   smallint,
    coursecode               citext,
    part_seq_no              smallint,
    gender                   citext,
    category                 citext,
    enrolltype               citext,
    installment_no           smallint,
    installmentdate          timestamp,
    inst_description         citext
);

CREATE TABLE p_ledgerautodetails (
    ledgerid                 citext,
    th_id                    citext,
    th_title                 citext,
    transtype                citext,
    ispostinledger           citext,
    isroundoff               citext,
    effectedvouchertypecode  smallint,
    coursecode               citext,
    partseqno                smallint,
    expression               citext,
    narration                citext
);

CREATE TABLE p_ledgers (
    ledgerid                 citext,
    ledgerdesc               citext,
    seqno                    smallint,
    bankname                 citext,
    bankacno                 citext,
    openingbalbank           double precision,
    openingbalcash           double precision,
    balason                  timestamp,
    PRIMARY KEY (ledgerid)
);

CREATE TABLE p_ledgertransaction (
    finyearcode              smallint,
    transno                  bigint,
    transdate                timestamp,
    transtype                citext,
    ledgerid                 citext,
    head_id                  citext,
    amountbank               double precision,
    amountcash               double precision,
    voucherdescription       citext,
    usercode                 citext,
    narration                citext,
    isautoposted             citext
);

CREATE TABLE p_manualdatasetting (
    fieldid                  citext,
    fieldvalue               citext,
    PRIMARY KEY (fieldid)
);

CREATE TABLE p_marksonmarkssheet (
    sessioncode              smallint,
    regno                    bigint,
    partseqno                smallint,
    semesterno               smallint,
    subjectcode              citext,
    paperno                  smallint,
    extobtmarks              smallint,
    intobtmarks              smallint
);

CREATE TABLE p_markssheetinfo (
    registration_no          bigint,
    part_seq_no              smallint,
    semesterno               smallint,
    rollnumber               citext,
    markssheetdate           timestamp,
    obtmarks                 smallint,
    passingyear              smallint
);

CREATE TABLE p_nominalrolldetails (
    refno                    citext,
    regno                    bigint,
    srno                     smallint,
    formno                   citext
);

CREATE TABLE p_nominalrollemprovdetails (
    refno                    citext,
    regno                    bigint,
    subjectcode              citext,
    srno                     smallint
);

CREATE TABLE p_nominalrollemprovpapers (
    refno                    citext,
    regno                    bigint,
    paperno                  smallint
);

CREATE TABLE p_nominalrollemprovtitle (
    refno                    citext,
    sessioncode              smallint,
    coursecode               citext,
    part_seq_no              smallint,
    semesterno               smallint,
    noofpapers               smallint
);

CREATE TABLE p_nominalrolltitle (
    refno                    citext,
    sessioncode              smallint,
    coursecode               citext,
    part_seq_no              smallint,
    semesterno               smallint,
    noofpapers               smallint,
    noofoptionalpapers       smallint,
    nominalrolltype          citext
);

CREATE TABLE p_papers_subject (
    coursecode               citext,
    part_seq_no              smallint,
    semesterno               smallint,
    subjectcode              citext,
    paperno                  smallint,
    papername                citext,
    max_marks_ext            smallint,
    max_marks_int            smallint,
    pass_marks_ext           smallint,
    pass_marks_int           smallint
);

CREATE TABLE p_photograph (
    registration_no          bigint,
    passportphoto            bytea,
    emp_id                   bigint,
    stampphoto               bytea
);

CREATE TABLE p_printsetupenvironment (
    setupfor                 citext,
    fielddetail              citext,
    fieldvalue               citext,
    PRIMARY KEY (setupfor, fielddetail)
);

CREATE TABLE p_receipthead (
    rc_code                  citext,
    rc_desc                  citext,
    amount                   double precision,
    active                   citext,
    PRIMARY KEY (rc_code)
);

CREATE TABLE p_receiptvoucher (
    finyearcode              smallint,
    bookno                   smallint,
    vsrno                    bigint,
    v_no                     bigint,
    v_type                   smallint,
    v_date                   timestamp,
    sessioncode              smallint,
    reg_no                   bigint,
    studentname              citext,
    fathername               citext,
    coursecode               citext,
    part_seq_no              smallint,
    usercode                 citext,
    createtimestamp          timestamp,
    flag                     citext,
    narration                citext,
    additionalinfo           citext,
    enrollmenttype           citext
);

CREATE TABLE p_receiptvoucherdetails (
    v_no                     bigint,
    v_type                   smallint,
    srno                     smallint,
    rc_code                  citext,
    amount                   double precision
);

CREATE TABLE p_refundagainstdetails (
    v_no                     bigint,
    v_type                   smallint,
    against_v_no             bigint,
    against_v_type           smallint,
    against_v_date           timestamp,
    fh_code                  citext,
    amtbalance               double precision,
    amtrefunded              double precision
);

CREATE TABLE p_refundvoucher (
    finyearcode              smallint,
    bookno                   smallint,
    vsrno                    bigint,
    v_no                     bigint,
    v_type                   smallint,
    v_date                   timestamp,
    registration_no          bigint,
    usercode                 citext,
    lastdateofupdation       timestamp,
    createtimestamp          timestamp,
    flag                     citext,
    narration                citext
);

CREATE TABLE p_requireddocument (
    coursecode               citext,
    doccodeseq               smallint,
    docdesc                  citext,
    showlock                 smallint
);

CREATE TABLE p_rollnumbers (
    regno                    bigint,
    partseqno                smallint,
    semesterno               smallint,
    rollnumber               citext
);

CREATE TABLE p_seetlimits (
    coursecode               citext,
    category                 citext,
    noofseets                smallint,
    part_seq_no              smallint
);

CREATE TABLE p_serviceauthentication (
    serviceno                smallint,
    u_id                     citext,
    allowed                  citext,
    addnew                   citext,
    mod                      citext,
    del                      citext,
    disp                     citext,
    prn                      citext,
    prndupt                  citext,
    PRIMARY KEY (serviceno, u_id)
);

CREATE TABLE p_services (
    serviceno                smallint,
    servicename              citext,
    defaultpermission        citext,
    addnew                   citext,
    mod                      citext,
    del                      citext,
    disp                     citext,
    prn                      citext,
    prndupt                  citext,
    PRIMARY KEY (serviceno)
);

CREATE TABLE p_session (
    sessioncode              smallint,
    sessiondesc              citext,
    PRIMARY KEY (sessioncode)
);

CREATE TABLE p_states (
    state                    citext
);

CREATE TABLE p_student (
    registration_no          bigint,
    formnoprefix             citext,
    formno                   bigint,
    enrollment_no            citext,
    studentname              citext,
    fathername               citext,
    mothername               citext,
    dob                      timestamp,
    doa                      timestamp,
    gender                   citext,
    address                  citext,
    location                 citext,
    city                     citext,
    state                    citext,
    pin                      citext,
    contact_no1              citext,
    contact_no2              citext,
    email                    citext,
    coursecode               citext,
    sessioncode              smallint,
    status                   citext,
    enrollmenttype           citext,
    remark                   citext,
    citizenship              citext,
    religion                 citext,
    category                 citext,
    formtypecode             citext,
    studcast                 citext,
    aadhaarno                citext,
    nadid                    citext,
    hostelalloted            citext DEFAULT '0',  -- not allotted (the admission insert leaves it out)
    PRIMARY KEY (registration_no)
);

CREATE TABLE p_studentinpart (
    registration_no          bigint,
    part_seq_no              smallint,
    sessioncode              smallint,
    partsection              citext,
    dou                      timestamp,
    isexstudent              citext
);

CREATE TABLE p_subjectschoosen (
    registration_no          bigint,
    part_seq_no              smallint,
    semesterno               smallint,
    subjectcode              citext,
    subno                    smallint
);

CREATE TABLE p_subjectselectionsetting (
    coursecode               citext,
    part_seq_no              smallint,
    semesterno               smallint,
    subjectno                smallint,
    samec                    citext,
    otherc                   citext,
    vocationals              citext,
    cocurrs                  citext
);

CREATE TABLE p_testcounselingsetting (
    coursecode               citext,
    iscounseling             citext,
    counselingdate           timestamp,
    istestexam               citext,
    testexamdate             timestamp,
    noofminutes              smallint
);

CREATE TABLE p_transactionheads (
    th_id                    citext,
    th_desc                  citext,
    seqno                    smallint,
    active                   citext,
    PRIMARY KEY (th_id)
);

CREATE TABLE p_transfercertificate (
    registration_no          bigint,
    certificatenoprefix      citext,
    certificateno            bigint,
    issuedate                timestamp,
    sessioncode              smallint,
    adate1                   timestamp,
    pdate1                   timestamp,
    ldate1                   timestamp,
    adate2                   timestamp,
    pdate2                   timestamp,
    ldate2                   timestamp,
    adate3                   timestamp,
    pdate3                   timestamp,
    ldate3                   timestamp,
    couseofleaving           citext,
    remark                   citext,
    usercode                 citext,
    tcforpart                smallint
);

CREATE TABLE p_transferlockertoledger (
    finyearcode              smallint,
    transno                  bigint,
    transdate                timestamp,
    ledgerid                 citext,
    transamt                 double precision,
    transtype                citext,
    narration                citext
);

CREATE TABLE p_transportallowance (
    registration_no          bigint,
    sessioncode              smallint,
    transport_id             citext,
    transportpoint           citext
);

CREATE TABLE p_transportpoints (
    transportpoint           citext,
    charges                  double precision,
    activated                smallint,
    PRIMARY KEY (transportpoint)
);

CREATE TABLE p_universities (
    universitycode           citext,
    universityname           citext,
    PRIMARY KEY (universitycode)
);

CREATE TABLE p_usedpicture (
    pictureid                citext,
    picture                  bytea,
    PRIMARY KEY (pictureid)
);

CREATE TABLE p_user (
    u_id                     citext,
    u_name                   citext,
    u_type                   citext,
    password                 varchar,
    active                   citext,
    PRIMARY KEY (u_id)
);

CREATE TABLE p_veiwlayoutsetting (
    viewname                 citext,
    fieldname                citext,
    leftposition             smallint,
    toppositon               smallint,
    fontname                 citext,
    fontsize                 double precision,
    isbold                   citext,
    isitalic                 citext,
    isunderline              citext,
    fontcolourr              smallint,
    fontcolourg              smallint,
    fontcolourb              smallint,
    width                    smallint,
    height                   smallint,
    alignment                citext
);

CREATE TABLE ps_arearrestdistfield (
    arrearbillid             citext,
    emp_id                   bigint,
    distheadid               citext,
    payamt                   double precision
);

CREATE TABLE ps_arrearbillblankheads (
    arrearbillid             citext
);

CREATE TABLE ps_arrearbilldetails (
    arrearbillid             citext,
    emp_id                   bigint,
    seqno                    smallint,
    p_year                   smallint,
    p_mon                    smallint,
    payhead                  citext,
    payamt                   double precision,
    due_drawn                citext
);

CREATE TABLE ps_arrearbillhead (
    arrearbillid             citext,
    arrearformatid           citext,
    billfrommonth            smallint,
    billfromyear             smallint,
    billtomonth              smallint,
    billtoyear               smallint,
    billtitle                citext,
    gpffrommonth             smallint,
    gpffromyear              smallint,
    gpftomonth               smallint,
    gpftoyear                smallint,
    postedcomments           citext,
    postonmonth              smallint,
    postonyear               smallint,
    footnote                 citext,
    dueaspermonth            smallint,
    dueasperyear             smallint
);

CREATE TABLE ps_arrearbilloldsetting (
    arrearbillid             citext,
    payheadid                citext,
    ph_title                 citext,
    ph_seqno                 smallint,
    isprintinpaybill         citext,
    isprintheadtotal         citext,
    isroundoff               citext,
    iseffectedonattendance   citext,
    columnwidth              bigint,
    phheadtype               citext,
    expression               citext,
    due_drawn                citext
);

CREATE TABLE ps_arrearbillsetting (
    arrearformatid           citext,
    columnwidth              bigint,
    due_drawn                citext,
    expression               citext,
    isprintheadtotal         citext,
    isprintinpaybill         citext,
    payheadid                citext,
    ph_seqno                 smallint,
    ph_title                 citext,
    phheadtype               citext,
    isroundoff               citext,
    iseffectedonattendance   citext
);

CREATE TABLE ps_arrearsettinghead (
    arrearformatid           citext,
    distcashhid              citext,
    disteducess              citext,
    distepf                  citext,
    distgpfhid               citext,
    distincometaxhid         citext,
    disttottax               citext,
    netamtheadid             citext,
    arrearbilltitle          citext
);

CREATE TABLE ps_arrearsettingoldheads (
    arrearbillid             citext,
    arrearbilltitle          citext,
    netamtheadid             citext,
    distincometaxhid         citext,
    distgpfhid               citext,
    distcashhid              citext,
    disteducess              citext,
    disttottax               citext,
    distepf                  citext
);

CREATE TABLE ps_bonusbillblankheads (
    bonusbillid              citext
);

CREATE TABLE ps_bonusbilldetails (
    bonusbillid              citext,
    emp_id                   bigint,
    seqno                    smallint,
    payhead                  citext,
    payamt                   double precision
);

CREATE TABLE ps_bonusbillhead (
    bonusbillid              citext,
    bonusformatid            citext,
    bonusmonth               smallint,
    bonusyear                smallint,
    billtitle                citext,
    postedcomments           citext,
    postonmonth              smallint,
    postonyear               smallint,
    footnote                 citext
);

CREATE TABLE ps_bonusbilloldsetting (
    bonusbillid              citext,
    payheadid                citext,
    ph_title                 citext,
    ph_seqno                 smallint,
    isprintinpaybill         citext,
    isprintheadtotal         citext,
    isroundoff               citext,
    iseffectedonattendance   citext,
    columnwidth              bigint,
    phheadtype               citext,
    expression               citext
);

CREATE TABLE ps_bonusbillsetting (
    bonusformatid            citext,
    columnwidth              bigint,
    expression               citext,
    isprintheadtotal         citext,
    isprintinpaybill         citext,
    payheadid                citext,
    ph_seqno                 smallint,
    ph_title                 citext,
    phheadtype               citext,
    isroundoff               citext,
    iseffectedonattendance   citext
);

CREATE TABLE ps_bonussettinghead (
    bonusformatid            citext,
    distcashhid              citext,
    disteducess              citext,
    distepf                  citext,
    distgpfhid               citext,
    distincometaxhid         citext,
    disttottax               citext,
    netamtheadid             citext,
    bonusbilltitle           citext
);

CREATE TABLE ps_bonussettingoldheads (
    bonusbillid              citext,
    bonusbilltitle           citext,
    netamtheadid             citext,
    distincometaxhid         citext,
    distgpfhid               citext,
    distcashhid              citext,
    disteducess              citext,
    disttottax               citext,
    distepf                  citext
);

CREATE TABLE ps_cashpostedamount (
    referenceid              citext,
    empid                    bigint,
    p_year                   smallint,
    p_mon                    smallint,
    amount                   double precision,
    comments                 citext
);

CREATE TABLE ps_deductionpostedamount (
    referenceid              citext,
    empid                    bigint,
    p_year                   smallint,
    p_mon                    smallint,
    headdesc                 citext,
    amount                   double precision,
    comments                 citext
);

CREATE TABLE ps_deductionsetting (
    payruleid                citext,
    emp_id                   bigint,
    monthno                  smallint,
    payheadid                citext,
    payheadvalue             double precision
);

CREATE TABLE ps_department (
    departmentname           citext,
    seqno                    smallint,
    PRIMARY KEY (departmentname)
);

CREATE TABLE ps_employee (
    address                  citext,
    basicpay                 double precision,
    category                 citext,
    city                     citext,
    contact_no1              citext,
    contact_no2              citext,
    designation              citext,
    dob                      timestamp,
    doj                      timestamp,
    dor                      timestamp,
    emp_id                   bigint,
    emp_name                 citext,
    gradepay                 double precision,
    hra                      double precision,
    pan_no                   citext,
    state                    citext,
    department               citext,
    isgpfapplicable          citext,
    isnpsapplicable          citext,
    PRIMARY KEY (emp_id)
);

CREATE TABLE ps_empattendance (
    emp_id                   bigint,
    p_year                   smallint,
    p_mon                    smallint,
    presentdays              double precision
);

CREATE TABLE ps_gpfpostedamount (
    referenceid              citext,
    empid                    bigint,
    p_year                   smallint,
    p_mon                    smallint,
    amount                   double precision,
    comments                 citext
);

CREATE TABLE ps_incometaxpostedamt (
    referenceid              citext,
    empid                    bigint,
    p_year                   smallint,
    p_mon                    smallint,
    amount                   double precision,
    comments                 citext
);

CREATE TABLE ps_paybilldetails (
    p_mon                    smallint,
    p_year                   smallint,
    paybillid                citext,
    emp_id                   bigint,
    payhead                  citext,
    payamt                   double precision
);

CREATE TABLE ps_paybillempdetails (
    empid                    bigint,
    p_mon                    smallint,
    p_year                   smallint
);

CREATE TABLE ps_paybillheaddetails (
    columnwidth              bigint,
    expression               citext,
    isprintheadtotal         citext,
    isprintinpaybill         citext,
    paybillid                citext,
    payheadid                citext,
    ph_seqno                 smallint,
    ph_title                 citext,
    phheadtype               citext
);

CREATE TABLE ps_payrule (
    payruleid                citext
);

CREATE TABLE ps_payrule_employee (
    emp_id                   bigint,
    payruleid                citext
);

CREATE TABLE ps_payrule_payheads (
    isprintinpaybill         citext,
    payheadid                citext,
    payruleid                citext,
    ph_seqno                 smallint,
    ph_title                 citext,
    phheadtype               citext,
    expression               citext
);

CREATE TABLE tblvouchertype (
    vouchercategory          citext,
    vouchertypecode          smallint,
    vouchertypename          citext,
    PRIMARY KEY (vouchertypecode)
);

-- ---------------------------------------------------------------------------------------------
-- The fewest rows the program needs to run.
-- ---------------------------------------------------------------------------------------------

-- SELECT GetDate() FROM P_Duel reads the server's date: the table holds exactly one row.
CREATE TABLE p_duel (
    duel                     smallint
);
INSERT INTO p_duel VALUES (1);

-- The administrator. Password is Encrypt_v1('admin') as frmUserCreation stores it (key digits 5
-- and 4, the first two values of Rnd); Decrypt_v1 gives back 'admin'.
INSERT INTO p_user (u_id, u_name, u_type, password, active) VALUES
    ('ADMIN', 'Administrator', 'A', U&'\0005\2014\0161\00A3\0178\00A4\0004', 'Y');

-- Voucher types the code numbers by constant (byteV_TYPE) and lists by VoucherCategory='REC'.
INSERT INTO tblvouchertype (vouchertypecode, vouchertypename, vouchercategory) VALUES
    (101, 'Fee Receipt', 'REC'),
    (102, 'Fee Receipt General', 'REC'),
    (103, 'Refund Voucher', 'PAY'),
    (111, 'Form Sale', 'REC'),
    (112, 'Receipt Voucher', 'REC'),
    (201, 'Ledger Transaction', 'LDG'),
    (202, 'Transfer Locker Amount To Bank', 'LDG');

-- One academic session, the current one (Cur_Session below). Its code is the session's first
-- year less 2000, as the Students Ledger reads refunds under FinYearCode 2000 + session code.
INSERT INTO p_session (sessioncode, sessiondesc) VALUES (26, '2026-2027');

-- The services that BlockUnauthorisedServices (005 and 001 MDIParent1) and the forms'
-- PermissionOnCCC check, as frmServiceAuthentication lists them. A new user gets
-- DefaultPermission as Allowed and these rights ('Y', 'N', or 'X' for a right that does not apply).
INSERT INTO p_services (serviceno, servicename, defaultpermission, addnew, mod, del, disp, prn, prndupt) VALUES
    (100, 'Student Category', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (110, 'Admission Form', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (120, 'Upgradation Form', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (122, 'Change Course Of Student', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (130, 'Image Management / Photograph Uploader', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (140, 'Fee Receipt', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (150, 'Fee Receipt General', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (160, 'Refund Voucher', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (200, 'Cash Transaction By Fee Receipt / Details Fee Register', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (210, 'Students Fee Details / Students Ledger', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (220, 'Collection By Fee Receipt Head Wise', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (300, 'Student List', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (310, 'Fee Structure / Charges On Subject', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (320, 'Concession List', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (322, 'Defaulter List', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (330, 'Identification Cards', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (400, 'Session', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (410, 'Course / Parts In Course / Subject / Papers In Subject / Required Documents Setting', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (420, 'Fee Head Creation', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (430, 'Setting Fee Heads In Receipt', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (440, 'Installment Setting / Setting Charges On Subject', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (450, 'Concession Form', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (452, 'Additional Charges', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (454, 'Fee Adjustment', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (460, 'Environment Setting', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (500, 'Backup Database', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (510, 'Restore Database', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (520, 'Connection To Database Server', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (600, 'Pay Rule Creation', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (610, 'Form Sale Receipt / Arrear Bill Setting', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (620, 'Form Submission Slip / Bonus Bill Setting', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (630, 'Form Type Setting', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (633, 'Test Exam Date Setting', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (640, 'Form Selling Report', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (650, 'Form Sale Query', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (651, 'Entrance Test Marks Entry', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (652, 'Seat Limits', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (653, 'Admission Merit List', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (700, 'Transport Charges / Changes In Transportation Charge / GPF Rule Creation / GPF Footer Heads Setting', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (710, 'Transportation Form / GPF Interest Rate Setting', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (720, 'Transportation Queries', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (800, 'Receipt Voucher / Receipt Heads Creation / Employee Designation Creation', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (810, 'Employee Profile', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (820, 'Set Employee Under Pay Rule', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (825, 'Pay Band And HRA Setting', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (830, 'Increment In Basic Pay', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (850, 'Hostel Master', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (855, 'Hostel Allotment', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (860, 'Queries On Hostel', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (900, 'Enrollment Number Feeding / Post Amount To GPF /Ac', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (905, 'Marks Sheet Info / Roll Number Feeding', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (910, 'Nominal Roll Improvement / Nominal Roll / Post Amount To Personal A/c', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (911, 'Roll Number Feeding / Post Amount To Income Tax', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (912, 'Admit Card Printing / Post Amount To Deductions / Composit Post Amount', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (913, 'Verification Sheet Printing', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (914, 'Marks Sheet Printing', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (915, 'Exam Details', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (920, 'Marks Entry / Deduction Setting / Deduction Date Limit Setting', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (921, 'Marks Entry For Marks Sheet', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (925, 'Queries On Examination', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (930, 'Pay Bill', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (940, 'Arrear Bill', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (950, 'Character Certificate / Bonus Bill', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (955, 'Transfer Certificate', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (960, 'Query On Certification / G. P. F. Details', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (961, 'Chalan Entry', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (1000, 'Transaction Heads / Loan On G. P. F.', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (1005, 'Ledger Creation', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (1010, 'Ledger Transaction / Recovery of Loan', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (1015, 'Show Ledgers / Ledger Query', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (1020, 'Post Amount To Ledgers / Detail Pay Bill Register', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (1025, 'Transfer Locker Amount To Bank', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (1030, 'Month Wise Pay (Summary)', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (1040, 'Salary Statement', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (1050, 'Mistake Correction Panel / Pay Slip', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (1060, 'Daily Attendance Entry / G. P. F. Slip', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (1061, 'Attendance Register', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (1062, 'Attendance Report Monthly', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (1070, 'Form-80', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (1090, 'Deduction Slip', '0', 'N', 'N', 'N', 'N', 'N', 'N'),
    (1100, 'Transfer List of Net Amount / Transfer List of Deductions', '0', 'N', 'N', 'N', 'N', 'N', 'N');

-- The environment that the start and the screens read with GetEnvironment ("**" = every user).
-- Cur_Session and Admin_Lock_Date are stored encrypted, as SetEnvironment stores them.
INSERT INTO p_environmentsetup (u_id, fielddetail, fieldvalue) VALUES
    ('**', 'Cur_Session', U&'\0005\0068\006C\0004'),  -- Encrypt_v1('26'): session 26
    ('**', 'Admin_Lock_Date', U&'\0005\0066\0067\0063\0077\00A6\00A8\0063\0068\0066\0066\0066\0004'),  -- Encrypt_v1('01-Apr-2000')
    ('**', 'Cur_Date_Policy', 'Automatic'),
    ('**', 'VoucherDtPolicy', 'SameAsCurDate'),
    ('**', 'VoucherNoPolicy', 'Automatic'),
    ('**', 'AdmissionRest', 'N'),
    ('**', 'ListHintRefresh', 'N'),
    ('**', 'PRNDuplVchr', 'No'),
    ('**', 'FeeRecDupType', 'Top-Down'),
    ('ADMIN', 'ShowPrintPrev', 'Y'),
    ('**', 'PR_CHALN_LM', '25'),
    ('**', 'PR_CHALN_TM', '25'),
    ('**', 'PR_CTR_LM', '25'),
    ('**', 'PR_CTR_PL', '1100'),
    ('**', 'PR_CTR_TM', '25'),
    ('**', 'PR_FCR_LM', '25'),
    ('**', 'PR_FCR_PL', '1100'),
    ('**', 'PR_FCR_TM', '25'),
    ('**', 'PR_FSR_LM', '25'),
    ('**', 'PR_FSR_PL', '1100'),
    ('**', 'PR_FSR_TM', '25'),
    ('**', 'PR_FS_PG_LM', '25'),
    ('**', 'PR_FS_PG_LM2', '25'),
    ('**', 'PR_FS_PG_PL', '550'),
    ('**', 'PR_FS_PG_PL2', '550'),
    ('**', 'PR_FS_PG_TM', '25'),
    ('**', 'PR_FS_PG_TM2', '25'),
    ('**', 'PR_PR_CHALN_PL', '1100'),
    ('**', 'PR_RVJ_PG_LM', '25'),
    ('**', 'PR_RVJ_PG_LM2', '25'),
    ('**', 'PR_RVJ_PG_PL', '550'),
    ('**', 'PR_RVJ_PG_PL2', '550'),
    ('**', 'PR_RVJ_PG_TM', '25'),
    ('**', 'PR_RVJ_PG_TM2', '25'),
    ('**', 'PR_RV_PG_LM', '25'),
    ('**', 'PR_RV_PG_LM2', '25'),
    ('**', 'PR_RV_PG_PL', '550'),
    ('**', 'PR_RV_PG_PL2', '550'),
    ('**', 'PR_RV_PG_TM', '25'),
    ('**', 'PR_RV_PG_TM2', '25'),
    ('**', 'PR_SFD_LM', '25'),
    ('**', 'PR_SFD_PL', '1100'),
    ('**', 'PR_SFD_TM', '25'),
    ('**', 'PR_SV_PG_LM', '25'),
    ('**', 'PR_SV_PG_LM2', '25'),
    ('**', 'PR_SV_PG_PL', '550'),
    ('**', 'PR_SV_PG_PL2', '550'),
    ('**', 'PR_SV_PG_TM', '25'),
    ('**', 'PR_SV_PG_TM2', '25'),
    ('**', 'PR_TV_PG_LM', '25'),
    ('**', 'PR_TV_PG_LM2', '25'),
    ('**', 'PR_TV_PG_PL', '550'),
    ('**', 'PR_TV_PG_PL2', '550'),
    ('**', 'PR_TV_PG_TM', '25'),
    ('**', 'PR_TV_PG_TM2', '25');

-- The report settings that the print previews read (GetPrintSetupEnvironment) before a report's
-- Report Setting has been saved, for each report that reads them: font size, column width ratio
-- and font face as frmReportSetupDialog saves them.
INSERT INTO p_printsetupenvironment (setupfor, fielddetail, fieldvalue)
SELECT s, f.d, f.v FROM
    (VALUES ('ShowLedgers'), ('AttendanceReg'), ('Nominal Roll'), ('Nominal Roll Emprovment'),
            ('Detail Fee Resister'), ('Fee Distribution Reg'), ('Post Amount'),
            ('Pay Bill Month Wise Report'), ('Pay Bill Month Wise Detail Report')) AS r (s),
    (VALUES ('Normal_Font_Size', '9'), ('Width_Ratio_Col', '15'), ('Normal_Font_Face', 'Verdana')) AS f (d, v);

-- The states and union territories of India, which the Admission Form lists (P_States).
INSERT INTO p_states (state) VALUES
    ('Andhra Pradesh'), ('Arunachal Pradesh'), ('Assam'), ('Bihar'), ('Chhattisgarh'), ('Goa'),
    ('Gujarat'), ('Haryana'), ('Himachal Pradesh'), ('Jharkhand'), ('Karnataka'), ('Kerala'),
    ('Madhya Pradesh'), ('Maharashtra'), ('Manipur'), ('Meghalaya'), ('Mizoram'), ('Nagaland'),
    ('Odisha'), ('Punjab'), ('Rajasthan'), ('Sikkim'), ('Tamil Nadu'), ('Telangana'), ('Tripura'),
    ('Uttar Pradesh'), ('Uttarakhand'), ('West Bengal'),
    ('Andaman and Nicobar Islands'), ('Chandigarh'), ('Dadra and Nagar Haveli and Daman and Diu'),
    ('Delhi'), ('Jammu and Kashmir'), ('Ladakh'), ('Lakshadweep'), ('Puducherry');
