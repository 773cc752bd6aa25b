/* =====================================================================
   EasyRecruit - draft Firebird schema, reconstructed from the VB.NET code
   (data\easyrecruit.gdb is not in the repository).
   Target: SQL dialect 3, Firebird 2.1 .. 3.0 (tested on 3.0.11 embedded).
   One query (FrmCandidateList history) mixes an alias with its table name:
   it needs RelaxedAliasChecking = 1 in firebird.conf on FB 2.1+.
   Every key is produced by the application as MAX(col*1)+1
   (DifferentDatabase.GetMaximumFromDatabase), so no generators,
   triggers, procedures or views are needed. Keys MUST stay numeric:
   "col*1" fails on a string column in dialect 3 and the code then
   silently falls back to 1.
   No FOREIGN KEYs: several "reference" columns are polymorphic or hold 0
   (see schema.md, "Logical relations"); the app also deletes parents
   before children (INVOICE before INVOICE_DETAIL).
   ===================================================================== */

/* Create the file first, e.g.
   CREATE DATABASE 'data/easyrecruit.gdb' USER 'SYSDBA' PASSWORD 'masterkey'
     PAGE_SIZE 8192 DEFAULT CHARACTER SET UTF8;
   The legacy provider (FirebirdSql.Data.Firebird, no Charset in the
   connection string) talks charset NONE; for that provider use
   DEFAULT CHARACTER SET NONE instead. */

SET NAMES UTF8;

/* ---------------- configuration / single-row tables ---------------- */

CREATE TABLE USERMASTER (
    USERNM           VARCHAR(50)  NOT NULL,
    PWD              VARCHAR(100),            /* Base64(AES-256-CBC(pwd)), MainModule.StringSecurity */
    REMEMBER         SMALLINT     DEFAULT 0,  /* 1 = skip login at start-up */
    ACTIVE_FLAG      SMALLINT     DEFAULT 1,
    EMAIL            VARCHAR(100) DEFAULT '', /* licence e-mail; must not be NULL (read into String) */
    REGISTRATIONKEY  VARCHAR(100) DEFAULT '', /* must not be NULL (read into String) */
    CONSTRAINT PK_USERMASTER PRIMARY KEY (USERNM)
);

CREATE TABLE CURRENTSKIN (
    ID           INTEGER     NOT NULL,
    SKINNM       VARCHAR(50) NOT NULL,        /* DevExpress skin name */
    ACTIVE_FLAG  SMALLINT    DEFAULT 0,       /* exactly one row = 1 after first run */
    SELECTED     SMALLINT    DEFAULT 1,       /* 1 = offered in Preferences > Theme */
    CONSTRAINT PK_CURRENTSKIN PRIMARY KEY (ID)
);

CREATE TABLE DATEMASTER (
    ID           INTEGER     NOT NULL,        /* not used by the code */
    DATEFORMAT   VARCHAR(20) NOT NULL,        /* .NET format string, used as edit mask too */
    ACTIVE_FLAG  SMALLINT    DEFAULT 0,
    CONSTRAINT PK_DATEMASTER PRIMARY KEY (ID),
    CONSTRAINT UQ_DATEMASTER UNIQUE (DATEFORMAT)
);

CREATE TABLE CURRENCYMASTER (
    ID              INTEGER     NOT NULL,     /* not used by the code */
    CURRENCYNAME    VARCHAR(50) NOT NULL,
    CURRENCYSYMBOL  VARCHAR(10) NOT NULL,     /* 'U' is shown as the euro sign */
    ACTIVE_FLAG     SMALLINT    DEFAULT 0,
    CONSTRAINT PK_CURRENCYMASTER PRIMARY KEY (ID),
    CONSTRAINT UQ_CURRENCYMASTER UNIQUE (CURRENCYNAME)
);

CREATE TABLE EMAILSETTING (                   /* one row; deleted and re-inserted on save */
    SMTPSERVER     VARCHAR(60),
    POP3SERVER     VARCHAR(60),
    USERID         VARCHAR(60),
    EMAIL          VARCHAR(60),
    PSW            VARCHAR(100),              /* encrypted like USERMASTER.PWD */
    POP3PORT       INTEGER,
    SMTPPORT       INTEGER,
    LEAVEONSERVER  SMALLINT,                  /* written as the quoted text '1'/'0' */
    DNSSERVER      VARCHAR(60),
    USESMARTHOST   SMALLINT,
    YOURNAME       VARCHAR(60)
);

CREATE TABLE INVOICESETTINGS (                /* one row; deleted and re-inserted on save */
    ISSALESTAX          SMALLINT DEFAULT 0,
    ISSERVICECHARGES    SMALLINT DEFAULT 0,
    ISEDUCESS           SMALLINT DEFAULT 0,
    SALESTAXVALUE       DOUBLE PRECISION DEFAULT 0,   /* percent; must not be NULL */
    SERVICECHARGEVALUE  DOUBLE PRECISION DEFAULT 0,
    EDUCESSVALUE        DOUBLE PRECISION DEFAULT 0,
    SALESTAXLABEL       VARCHAR(20) DEFAULT 'Sales Tax'  /* 'Sales Tax' | 'VAT' | 'GST/PST' */
);

CREATE TABLE REPORTHEADER (                   /* one row; updated without WHERE */
    FLAG       SMALLINT DEFAULT 0,            /* 0 none, 1 fixed image, 2 custom image + titles */
    IMGFIX     BLOB SUB_TYPE 0,               /* PNG bytes; must be non-NULL (empty is fine) */
    IMGCUSTOM  BLOB SUB_TYPE 0,               /* PNG bytes; must be non-NULL (empty is fine) */
    TITLE1     VARCHAR(50)  DEFAULT '',
    TITLE2     VARCHAR(150) DEFAULT ''
);

/* ---------------- lookup ("masters") ---------------- */

CREATE TABLE DEGREELEVEL (
    ID           INTEGER     NOT NULL,        /* 1..9 only: shares the RQQUALF space with MISCMST.CODE >= 10 */
    DEGREELEVEL  VARCHAR(50) NOT NULL,
    CONSTRAINT PK_DEGREELEVEL PRIMARY KEY (ID)
);

CREATE TABLE MISCMST (
    CATCODE      VARCHAR(4)  NOT NULL,        /* DEGM MJDM SKIL INSI INDU STCT STAT COUN POSL */
    NAME         VARCHAR(80) NOT NULL,        /* UI limit 70 */
    CODE         INTEGER     NOT NULL,        /* global across categories, MAX+1, never < 10 */
    FLAG         SMALLINT    DEFAULT 1,       /* 1 visible, 0 "deleted" */
    DFLAG        SMALLINT    DEFAULT 0,       /* 1 = default entry (STAT, COUN) */
    DEGREELEVEL  INTEGER,                     /* DEGM only -> DEGREELEVEL.ID */
    SKILLCATID   INTEGER,                     /* SKIL only; 1 = keyword for resume import */
    CONSTRAINT PK_MISCMST PRIMARY KEY (CODE)
);
CREATE INDEX IX_MISCMST_CAT ON MISCMST (CATCODE, FLAG);

CREATE TABLE MISCMSTDEFAULT (                 /* copied into MISCMST on first run */
    CATCODE      VARCHAR(4)  NOT NULL,
    NAME         VARCHAR(80) NOT NULL,
    CODE         INTEGER     NOT NULL,
    FLAG         SMALLINT    DEFAULT 1,
    DFLAG        SMALLINT    DEFAULT 0,
    DEGREELEVEL  INTEGER,
    SKILLCATID   INTEGER,
    CONSTRAINT PK_MISCMSTDEFAULT PRIMARY KEY (CODE)
);

/* ---------------- clients and contacts ---------------- */

CREATE TABLE CLIENT (
    CLCODE    INTEGER     NOT NULL,
    CLNAME    VARCHAR(80) NOT NULL,
    INDTYPCD  INTEGER,                        /* MISCMST INDU (0 when cleared) */
    ADD1      VARCHAR(50),
    ADD2      VARCHAR(50),
    ADD3      VARCHAR(50),
    CITY      INTEGER,                        /* MISCMST STCT */
    STATE     INTEGER,                        /* MISCMST STAT */
    COUNTRY   INTEGER,                        /* MISCMST COUN */
    PINCODE   VARCHAR(15),
    PHONE1    VARCHAR(25),
    FAX       VARCHAR(25),
    EMAIL1    VARCHAR(60),
    WEBSITE   VARCHAR(60),
    ENTRYDT   DATE,
    DFLAG     SMALLINT DEFAULT 1,             /* 0 = soft-deleted */
    CONSTRAINT PK_CLIENT PRIMARY KEY (CLCODE)
);

CREATE TABLE CONTACTMASTER (
    CID        INTEGER      NOT NULL,
    REFID      INTEGER      DEFAULT 0,        /* CLIENT.CLCODE (CFLAG 0) | CANDIDATE.CNTCODE (CFLAG 2) | 0 */
    FNAME      VARCHAR(150),                  /* name; candidates: "first last" */
    LNAME      VARCHAR(40),                   /* job title; candidates: 'Fresher'/'Experienced' */
    CONTACTNO  VARCHAR(30),
    DNAME      VARCHAR(80),                   /* department */
    EMAIL      VARCHAR(60),
    CFLAG      SMALLINT     DEFAULT 1,        /* 0 client contact, 1 other/detached, 2 candidate */
    MOBILE     VARCHAR(30),
    CONSTRAINT PK_CONTACTMASTER PRIMARY KEY (CID)
);
CREATE INDEX IX_CONTACTMASTER_REF ON CONTACTMASTER (REFID, CFLAG);

CREATE TABLE CLIENT_FOLLOWUP (
    TRNNO     INTEGER NOT NULL,
    CLCODE    INTEGER NOT NULL,
    FOLLUPDT  DATE,
    REMARK    VARCHAR(400),
    FLAG      SMALLINT DEFAULT 0,             /* 0 follow-up, 1 work done (written as '0'/'1') */
    CONSTRAINT PK_CLIENT_FOLLOWUP PRIMARY KEY (TRNNO)
);
CREATE INDEX IX_CLIENT_FOLLOWUP_CL ON CLIENT_FOLLOWUP (CLCODE);

CREATE TABLE CLIENT_CONTRACT (
    TRNNO       INTEGER NOT NULL,
    CLCODE      INTEGER NOT NULL,
    CONTRSIGN   INTEGER,                      /* CONTACTMASTER.CID */
    CONTRSTDT   DATE,
    CONTRENDT   DATE,
    REMARK      VARCHAR(400),
    ATTACHMENT  BLOB SUB_TYPE 0,              /* document bytes, up to 5 MB */
    ATTACHNM    VARCHAR(255),
    CONSTRAINT PK_CLIENT_CONTRACT PRIMARY KEY (TRNNO)
);
CREATE INDEX IX_CLIENT_CONTRACT_CL ON CLIENT_CONTRACT (CLCODE);

/* ---------------- candidates ---------------- */

CREATE TABLE CANDIDATE (
    CNTCODE        INTEGER NOT NULL,
    PREFIX         VARCHAR(10),               /* Mr. Ms. Dr. Prof. */
    FNAME          VARCHAR(100),
    MNAME          VARCHAR(500),              /* NOT a middle name: skills / expertise text */
    LNAME          VARCHAR(40),
    DOB            DATE,
    GENDER         VARCHAR(15),               /* Not Specified | Male | Female */
    MARITALSTATUS  VARCHAR(20),               /* Not Specified | Married | Single */
    CADD1          VARCHAR(150),
    CADD2          VARCHAR(50),
    CADD3          VARCHAR(50),
    CCITY          INTEGER,                   /* MISCMST STCT */
    CSTATE         INTEGER,                   /* MISCMST STAT */
    CCOUNTRY       INTEGER,                   /* MISCMST COUN */
    CPINCODE       VARCHAR(15),
    HSTD1          VARCHAR(10),               /* read by Match Candidates, never written */
    HPHONE1        VARCHAR(30),
    OPHONE1        VARCHAR(30),
    MOBILE1        VARCHAR(20),
    EMAIL1         VARCHAR(60),
    CROSSREF       VARCHAR(20),               /* work-type indexes "0,2," (0 Contract,1 Part Time,2 Permanent,3 Freelance) */
    RECDATE        DATE,
    STATUS         VARCHAR(20),               /* Available | Unavailable | Placed */
    RESUMEPATH     VARCHAR(255),              /* <app>\Data\Resumes\<CNTCODE>.rtf */
    TOTEXPYR       VARCHAR(30),               /* "years.months" text, CAST to DOUBLE in searches */
    PRTCTC         DOUBLE PRECISION,          /* present salary */
    EXPCTC         DOUBLE PRECISION,          /* expected salary */
    DFLAG          SMALLINT DEFAULT 1,        /* 0 = soft-deleted */
    CPOSLVL        INTEGER,                   /* MISCMST POSL */
    SRCOFCV        INTEGER,                   /* source of CV, read by Match Candidates, never written */
    CONSTRAINT PK_CANDIDATE PRIMARY KEY (CNTCODE)
);

CREATE TABLE CANDIDATE_EDU (
    TRNNO         INTEGER NOT NULL,
    CNTCODE       INTEGER NOT NULL,
    DEGREE        INTEGER,                    /* MISCMST DEGM (inner-joined) */
    COURSETYPE    VARCHAR(20),                /* Full Time | Part Time | Correspondence */
    MAJORSUB      INTEGER,                    /* MISCMST MJDM (inner-joined) */
    INSTITUTE     INTEGER,                    /* MISCMST INSI (inner-joined) */
    PASSMON       VARCHAR(20),                /* year of passing, free text */
    MARKSOBT      VARCHAR(20),                /* grade / percentage */
    SKILL         VARCHAR(450),
    ACHIEVEMENTS  VARCHAR(450),
    CONSTRAINT PK_CANDIDATE_EDU PRIMARY KEY (TRNNO)
);
CREATE INDEX IX_CANDIDATE_EDU_CNT ON CANDIDATE_EDU (CNTCODE);

CREATE TABLE CANDIDATE_EXP (
    TRNNO        INTEGER NOT NULL,
    CNTCODE      INTEGER NOT NULL,
    EMPNAME      VARCHAR(50),
    POSITIN      VARCHAR(50),                 /* sic: job title */
    LOCATION     VARCHAR(30),
    EXPSTDT      DATE,                        /* written as 'yyyy-MM-dd' or left NULL */
    EXPENDDT     VARCHAR(30),                 /* written unformatted (CStr of a Date, or '') -> text */
    MAJORACHIEV  VARCHAR(400),
    INDTYPE      INTEGER,                     /* MISCMST INDU (inner-joined) */
    EXPAREA      VARCHAR(400),                /* skills known */
    CONSTRAINT PK_CANDIDATE_EXP PRIMARY KEY (TRNNO)
);
CREATE INDEX IX_CANDIDATE_EXP_CNT ON CANDIDATE_EXP (CNTCODE);

CREATE TABLE CANDIDATE_RESUME (
    TRNNO    INTEGER NOT NULL,
    CNTCODE  INTEGER NOT NULL,
    RESTEXT  BLOB SUB_TYPE TEXT,              /* upper-cased plain text of the resume, LIKE-searched */
    UPEDDT   DATE,
    CONSTRAINT PK_CANDIDATE_RESUME PRIMARY KEY (TRNNO)
);
CREATE INDEX IX_CANDIDATE_RESUME_CNT ON CANDIDATE_RESUME (CNTCODE);

/* ---------------- vacancies ---------------- */

CREATE TABLE VACANCY (
    RQPCODE        INTEGER NOT NULL,
    CLCODE         INTEGER NOT NULL,
    RQPOSITION     VARCHAR(50),               /* job title */
    RQPOSLOC       INTEGER,                   /* MISCMST STCT */
    NOOFPOS        INTEGER,
    RQLEVEL        INTEGER,                   /* MISCMST POSL */
    MINEXPYR       INTEGER,
    MAXEXPYR       INTEGER,
    POSROLE        VARCHAR(450),
    PAYPACKG       DOUBLE PRECISION,
    POSSTATUS      VARCHAR(20),               /* Still Vacant | Closed */
    TENTTIME       DATE,                      /* tentative date */
    LASTUPDATED    DATE,
    DFLAG          SMALLINT DEFAULT 1,
    REQDATE        DATE,
    REQUIRESKILLS  VARCHAR(450),
    PAYPACKUNIT    SMALLINT,                  /* 0 annum,1 month,2 week,3 hour (written quoted) */
    JOBTYPE        VARCHAR(60),               /* "Permanent,Contract," (item texts) */
    CONTACTID      INTEGER,                   /* CONTACTMASTER.CID */
    CONSTRAINT PK_VACANCY PRIMARY KEY (RQPCODE)
);
CREATE INDEX IX_VACANCY_CL ON VACANCY (CLCODE);

CREATE TABLE VACANCY_EDU (
    TRNNO    INTEGER NOT NULL,
    RQPCODE  INTEGER NOT NULL,
    RQQUALF  INTEGER,                         /* DEGREELEVEL.ID (1..9) OR MISCMST.CODE (DEGM) */
    CONSTRAINT PK_VACANCY_EDU PRIMARY KEY (TRNNO)
);
CREATE INDEX IX_VACANCY_EDU_RQ ON VACANCY_EDU (RQPCODE);

CREATE TABLE VACANCY_SUB (
    TRNNO      INTEGER NOT NULL,
    RQPCODE    INTEGER NOT NULL,
    RQSUBJECT  INTEGER,                       /* MISCMST MJDM */
    CONSTRAINT PK_VACANCY_SUB PRIMARY KEY (TRNNO)
);
CREATE INDEX IX_VACANCY_SUB_RQ ON VACANCY_SUB (RQPCODE);

CREATE TABLE VACANCY_INDTYPE (
    TRNNO       INTEGER NOT NULL,
    RQPCODE     INTEGER NOT NULL,
    RQINDUTYPE  INTEGER,                      /* MISCMST INDU */
    CONSTRAINT PK_VACANCY_INDTYPE PRIMARY KEY (TRNNO)
);
CREATE INDEX IX_VACANCY_INDTYPE_RQ ON VACANCY_INDTYPE (RQPCODE);

CREATE TABLE VACANCY_LOC (
    TRNNO      INTEGER NOT NULL,
    RQPCODE    INTEGER NOT NULL,
    RQLOCPREF  INTEGER,                       /* MISCMST STCT */
    CONSTRAINT PK_VACANCY_LOC PRIMARY KEY (TRNNO)
);
CREATE INDEX IX_VACANCY_LOC_RQ ON VACANCY_LOC (RQPCODE);

CREATE TABLE VACANCY_INVOICE (                /* one row per vacancy, deleted and re-inserted */
    RQPCODE  INTEGER NOT NULL,
    PERFLAG  SMALLINT,                        /* 0 percentage of salary, 1 flat fee */
    AMOUNT   NUMERIC(15,2),                   /* percent or flat fee; must be numeric (SALARY*AMOUNT in SQL) */
    PERTYPE  SMALLINT,                        /* 0..3 salary basis; -1 when flat */
    CONSTRAINT PK_VACANCY_INVOICE PRIMARY KEY (RQPCODE)
);

/* ---------------- shortlist / interviews ---------------- */

CREATE TABLE SHORTLISTED (                    /* the INSERT is missing from the repo: columns inferred */
    TRNNO      INTEGER NOT NULL,
    CLCODE     INTEGER NOT NULL,
    RQCLCODE   INTEGER NOT NULL,              /* sic: VACANCY.RQPCODE, not a client code */
    CNTCODE    INTEGER NOT NULL,
    CURSTATUS  INTEGER DEFAULT 1,             /* see status codes in schema.md */
    SLDATE     DATE,                          /* date shortlisted */
    JOINFLAG   SMALLINT DEFAULT 0,            /* 1 = placed/joined */
    CONSTRAINT PK_SHORTLISTED PRIMARY KEY (TRNNO),
    CONSTRAINT UQ_SHORTLISTED UNIQUE (RQCLCODE, CNTCODE)
);
CREATE INDEX IX_SHORTLISTED_CL ON SHORTLISTED (CLCODE, RQCLCODE);

CREATE TABLE SHORTLISTED_DETAILS (            /* decision history, no key of its own */
    TRNNO        INTEGER NOT NULL,            /* SHORTLISTED.TRNNO */
    TRNDATE      DATE,
    JOININGDATE  DATE,
    SALARY       DOUBLE PRECISION,            /* written quoted; multiplied in fee queries */
    SALARYUNIT   SMALLINT,                    /* 0 annum,1 month,2 week,3 hour */
    REMARK       VARCHAR(250),
    STATUS       INTEGER,                     /* round: 11,21,71,31,4 */
    DECISION     INTEGER,                     /* 2,7,3,4,41,5,61..64 */
    ACTIVEFLAG   SMALLINT DEFAULT 1           /* not written by the "placed" insert */
);
CREATE INDEX IX_SHORTLISTED_DETAILS_TRN ON SHORTLISTED_DETAILS (TRNNO, DECISION);

CREATE TABLE INTSCHDULEMASTER (               /* sic */
    SCHID      INTEGER NOT NULL,
    INTDATE    DATE,
    INTTIME    TIMESTAMP,                     /* written 'yyyy/MM/dd HH:mm:ss' */
    REMDATE    DATE,
    REMTIME    TIMESTAMP,
    CURSTATUS  INTEGER,                       /* 1,2,7,3 (round) */
    REMARK     VARCHAR(250),
    RQPCLCODE  INTEGER,                       /* VACANCY.RQPCODE */
    CONSTRAINT PK_INTSCHDULEMASTER PRIMARY KEY (SCHID)
);
CREATE INDEX IX_INTSCHDULEMASTER_RQ ON INTSCHDULEMASTER (RQPCLCODE);

CREATE TABLE INTSCHDULEDET (
    ID         INTEGER NOT NULL,
    SCHID      INTEGER NOT NULL,
    RQPCLCODE  INTEGER,
    CLCODE     INTEGER,
    CNTCODE    INTEGER,
    CONSTRAINT PK_INTSCHDULEDET PRIMARY KEY (ID)
);
CREATE INDEX IX_INTSCHDULEDET_SCH ON INTSCHDULEDET (SCHID);
CREATE INDEX IX_INTSCHDULEDET_CNT ON INTSCHDULEDET (CNTCODE, RQPCLCODE);

/* ---------------- invoices ---------------- */

CREATE TABLE INVOICE (
    INVOICENO      INTEGER NOT NULL,
    NOOFCANDIDATE  INTEGER,
    TOTALAMT       DOUBLE PRECISION,          /* before tax */
    INVDATE        DATE,
    CLCODE         INTEGER,
    TOTALTAXAMT    DOUBLE PRECISION,          /* grand total incl. tax */
    TAX            SMALLINT,
    TAXLABEL       VARCHAR(20),
    TAXPER         DOUBLE PRECISION,          /* DOUBLE so that 0 prints as "0" (report compares "(0 %)") */
    SERVICETAX     SMALLINT,
    SERTAXPER      DOUBLE PRECISION,
    EDUCATIONCESS  SMALLINT,
    EDUTAXPER      DOUBLE PRECISION,
    CONSTRAINT PK_INVOICE PRIMARY KEY (INVOICENO)
);

CREATE TABLE INVOICE_DETAIL (
    INVCANDID  INTEGER NOT NULL,
    INVOICENO  INTEGER NOT NULL,
    RQPCODE    INTEGER,
    CNTCODE    INTEGER,
    CONSTRAINT PK_INVOICE_DETAIL PRIMARY KEY (INVCANDID)
);
CREATE INDEX IX_INVOICE_DETAIL_INV ON INVOICE_DETAIL (INVOICENO);

/* ---------------- calendar (DevExpress scheduler, FbCommandBuilder) ---------------- */

CREATE TABLE APPOINTMENTS (
    ID              INTEGER NOT NULL,         /* PK needed by FbCommandBuilder */
    RESOURCEID      INTEGER,                  /* = ID */
    EVENTTYPE       INTEGER  DEFAULT 0,       /* AppointmentType */
    STARTTIME       TIMESTAMP,
    ENDTIME         TIMESTAMP,
    ALLDAY          SMALLINT DEFAULT 0,
    SUBJECT         VARCHAR(250),
    LOCATION        VARCHAR(150),
    DESCRIPTION     VARCHAR(4000),
    STATUS          INTEGER  DEFAULT 0,
    LABEL           INTEGER  DEFAULT 0,
    RECURRENCEINFO  VARCHAR(2000),            /* DevExpress XML */
    REMINDERINFO    VARCHAR(1000),            /* '<Reminder AlertTime=".." TimeBeforeStart=".." />' */
    FLOWSTATUS      SMALLINT DEFAULT 0,       /* 0 user, 1 interview, 2 client follow-up, 3 contract */
    FKKEY           INTEGER,                  /* SCHID (1) or CLCODE (2,3) */
    CONSTRAINT PK_APPOINTMENTS PRIMARY KEY (ID)
);
CREATE INDEX IX_APPOINTMENTS_FLOW ON APPOINTMENTS (FLOWSTATUS, FKKEY);

/* ---------------- legacy, only in dead code (FrmPositionList reject/unreject) ---------------- */

CREATE TABLE SL03CANDST (
    CNTCODE    INTEGER,
    CLCODE     INTEGER,
    RQCLCODE   INTEGER,
    CURSTATUS  INTEGER
);

COMMIT;

/* =====================================================================
   EasyRecruit - seed rows the code needs in a fresh database.
   State expected at first start (MainModule.GetCurrentCulture):
     * no CURRENTSKIN row has ACTIVE_FLAG = 1  -> "first run"
     * MISCMST is EMPTY (MISCMSTDEFAULT is copied into it with the same
       CODEs; existing rows would collide on the key)
     * CURRENCYMASTER has a '$' row, DATEMASTER a 'dd/MM/yyyy' row,
       CURRENTSKIN a row with ID = 1 (these are the fall-backs it activates).
   Names/values marked [guess] are placeholders: only their shape is
   dictated by the code.
   ===================================================================== */

SET NAMES UTF8;

/* ---- login: exactly one active user ----
   PWD = Base64(AES-256-CBC, PKCS7) of the password with the key in
   MainModule.StringSecurity padded with 'X' to 32 chars and the fixed IV.
   Value below = password 'admin' under the key as it stands in this
   repository ("ENCRYPTION_KEY_PLACEHOLDER" + "XXXXXX"); recompute it if
   the real key is restored.
   EMAIL and REGISTRATIONKEY must be '' (not NULL): Main() reads them into
   String variables and a NULL ends the program. */
INSERT INTO USERMASTER (USERNM, PWD, REMEMBER, ACTIVE_FLAG, EMAIL, REGISTRATIONKEY)
VALUES ('admin', '+uYpULCJ8KEFA4cm90QY2g==', 0, 1, '', '');          /* [guess] user name/password */

/* ---- skins: ID 1 becomes active on first run; SELECTED=1 rows are offered ---- */
INSERT INTO CURRENTSKIN (ID, SKINNM, ACTIVE_FLAG, SELECTED) VALUES (1, 'Caramel',           0, 1);
INSERT INTO CURRENTSKIN (ID, SKINNM, ACTIVE_FLAG, SELECTED) VALUES (2, 'The Asphalt World', 0, 1);
INSERT INTO CURRENTSKIN (ID, SKINNM, ACTIVE_FLAG, SELECTED) VALUES (3, 'iMaginary',         0, 1);

/* ---- date formats (.NET patterns; matched case-insensitively against
        CultureInfo.ShortDatePattern on first run; 'dd/MM/yyyy' is the fall-back) ---- */
INSERT INTO DATEMASTER (ID, DATEFORMAT, ACTIVE_FLAG) VALUES (1,  'dd/MM/yyyy', 0);
INSERT INTO DATEMASTER (ID, DATEFORMAT, ACTIVE_FLAG) VALUES (2,  'MM/dd/yyyy', 0);
INSERT INTO DATEMASTER (ID, DATEFORMAT, ACTIVE_FLAG) VALUES (3,  'M/d/yyyy',   0);
INSERT INTO DATEMASTER (ID, DATEFORMAT, ACTIVE_FLAG) VALUES (4,  'd/M/yyyy',   0);
INSERT INTO DATEMASTER (ID, DATEFORMAT, ACTIVE_FLAG) VALUES (5,  'dd-MM-yyyy', 0);
INSERT INTO DATEMASTER (ID, DATEFORMAT, ACTIVE_FLAG) VALUES (6,  'MM-dd-yyyy', 0);
INSERT INTO DATEMASTER (ID, DATEFORMAT, ACTIVE_FLAG) VALUES (7,  'dd.MM.yyyy', 0);
INSERT INTO DATEMASTER (ID, DATEFORMAT, ACTIVE_FLAG) VALUES (8,  'yyyy-MM-dd', 0);
INSERT INTO DATEMASTER (ID, DATEFORMAT, ACTIVE_FLAG) VALUES (9,  'yyyy/MM/dd', 0);
INSERT INTO DATEMASTER (ID, DATEFORMAT, ACTIVE_FLAG) VALUES (10, 'dd-MMM-yyyy', 0);

/* ---- currencies ('$' is the fall-back; the euro is stored as 'U') ---- */
INSERT INTO CURRENCYMASTER (ID, CURRENCYNAME, CURRENCYSYMBOL, ACTIVE_FLAG) VALUES (1, 'US Dollar',     '$',   0);
INSERT INTO CURRENCYMASTER (ID, CURRENCYNAME, CURRENCYSYMBOL, ACTIVE_FLAG) VALUES (2, 'Euro',          'U',   0);
INSERT INTO CURRENCYMASTER (ID, CURRENCYNAME, CURRENCYSYMBOL, ACTIVE_FLAG) VALUES (3, 'Pound Sterling','£',   0);
INSERT INTO CURRENCYMASTER (ID, CURRENCYNAME, CURRENCYSYMBOL, ACTIVE_FLAG) VALUES (4, 'Indian Rupee',  'Rs.', 0);
INSERT INTO CURRENCYMASTER (ID, CURRENCYNAME, CURRENCYSYMBOL, ACTIVE_FLAG) VALUES (5, 'Japanese Yen',  '¥',   0);

/* ---- single-row settings tables ---- */
/* As the Preferences designer shows it: its titles, and its blank 16x16 PNG for both logos. */
INSERT INTO REPORTHEADER (FLAG, IMGFIX, IMGCUSTOM, TITLE1, TITLE2) VALUES (0,
    X'89504E470D0A1A0A0000000D49484452000000100000001008060000001FF3FF61000000124944415478DA63601805A360148C0208000004100001AF45882C0000000049454E44AE426082',
    X'89504E470D0A1A0A0000000D49484452000000100000001008060000001FF3FF61000000124944415478DA63601805A360148C0208000004100001AF45882C0000000049454E44AE426082',
    'Easy Recruit', 'Street No, Address Line-1, Address Line-2, City-State,ZipCode Country');
INSERT INTO INVOICESETTINGS (ISSALESTAX, ISSERVICECHARGES, ISEDUCESS, SALESTAXVALUE, SERVICECHARGEVALUE, EDUCESSVALUE, SALESTAXLABEL)
VALUES (0, 0, 0, 0, 0, 0, 'Sales Tax');
/* EMAILSETTING stays empty: the mail and address-book screens then ask the user to configure it. */

/* ---- qualification levels: IDs 1..9 only (they share VACANCY_EDU.RQQUALF
        with MISCMST codes, which start at 10); IDs contiguous from 1
        (FrmMasterEntry selects combo index ID-1) ---- */
INSERT INTO DEGREELEVEL (ID, DEGREELEVEL) VALUES (1, 'Doctorate');          /* [guess] */
INSERT INTO DEGREELEVEL (ID, DEGREELEVEL) VALUES (2, 'Post Graduate');      /* [guess] */
INSERT INTO DEGREELEVEL (ID, DEGREELEVEL) VALUES (3, 'Graduate');           /* [guess] */
INSERT INTO DEGREELEVEL (ID, DEGREELEVEL) VALUES (4, 'Diploma');            /* [guess] */
INSERT INTO DEGREELEVEL (ID, DEGREELEVEL) VALUES (5, 'Higher Secondary');   /* [guess] */
INSERT INTO DEGREELEVEL (ID, DEGREELEVEL) VALUES (6, 'Secondary');          /* [guess] */

/* ---- MISCMSTDEFAULT: copied into MISCMST on first run.
        CODE unique across all categories and >= 10; FLAG = 1;
        one DFLAG = 1 row for STAT and for COUN (pre-filled on new client/candidate);
        DEGM rows need a DEGREELEVEL (the master grid inner-joins it);
        SKIL rows with SKILLCATID = 1 are the resume-import skill keywords.
        Every name below is a [guess]. ---- */
/* DEGM qualifications */
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('DEGM', 'Ph.D.',                    10, 1, 0, 1, NULL);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('DEGM', 'M.Sc.',                    11, 1, 0, 2, NULL);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('DEGM', 'MBA',                      12, 1, 0, 2, NULL);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('DEGM', 'B.Sc.',                    13, 1, 0, 3, NULL);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('DEGM', 'B.A.',                     14, 1, 0, 3, NULL);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('DEGM', 'Diploma in Engineering',   15, 1, 0, 4, NULL);
/* MJDM major subjects */
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('MJDM', 'Computer Science',         20, 1, 0, NULL, NULL);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('MJDM', 'Commerce',                 21, 1, 0, NULL, NULL);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('MJDM', 'Mechanical Engineering',   22, 1, 0, NULL, NULL);
/* INSI institutes */
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('INSI', 'Other',                    30, 1, 0, NULL, NULL);
/* INDU industry types */
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('INDU', 'Information Technology',   40, 1, 0, NULL, NULL);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('INDU', 'Banking and Finance',      41, 1, 0, NULL, NULL);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('INDU', 'Manufacturing',            42, 1, 0, NULL, NULL);
/* POSL position levels */
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('POSL', 'Entry Level',              50, 1, 0, NULL, NULL);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('POSL', 'Middle Management',        51, 1, 0, NULL, NULL);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('POSL', 'Senior Management',        52, 1, 0, NULL, NULL);
/* SKIL skills (SKILLCATID 1 = keyword list of the resume importer) */
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('SKIL', 'VB.NET',                   60, 1, 0, NULL, 1);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('SKIL', 'SQL',                      61, 1, 0, NULL, 1);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('SKIL', 'Accounting',               62, 1, 0, NULL, 1);
/* COUN countries (one DFLAG = 1) */
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('COUN', 'India',                    70, 1, 1, NULL, NULL);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('COUN', 'United States',            71, 1, 0, NULL, NULL);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('COUN', 'United Kingdom',           72, 1, 0, NULL, NULL);
/* STAT states / counties (one DFLAG = 1) */
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('STAT', 'Maharashtra',              80, 1, 1, NULL, NULL);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('STAT', 'California',               81, 1, 0, NULL, NULL);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('STAT', 'Greater London',           82, 1, 0, NULL, NULL);
/* STCT cities */
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('STCT', 'Mumbai',                   90, 1, 0, NULL, NULL);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('STCT', 'San Francisco',            91, 1, 0, NULL, NULL);
INSERT INTO MISCMSTDEFAULT (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL, SKILLCATID) VALUES ('STCT', 'London',                   92, 1, 0, NULL, NULL);

/* MISCMST itself is left EMPTY on purpose (first run copies the defaults). */

COMMIT;
