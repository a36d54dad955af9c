-- Tables of one account database (loaded once per schema, after SET search_path TO <schema>, public).
-- Columns are those the screens read and write; types let the code's statements run as they would
-- on SQL Server (years, months, book and item numbers are integers because callers send them both
-- as numbers and as text such as "2", "02"; codes and names are citext: they compare ignoring letter
-- case, as under the SQL Server collation Thai_CI_AS, and keep the case they were stored with; money is
-- numeric(18,2)).
CREATE EXTENSION IF NOT EXISTS citext SCHEMA public;

-- Login users (LoginForm). USER_LEVEL "1"/"2" see every menu, "3" loses processing and lock menus.
CREATE TABLE IF NOT EXISTS CS_USER (
    USER_ID         citext       PRIMARY KEY,
    PASSWORD        citext,
    USER_NAME       citext,
    USER_LEVEL      citext,
    MANAGER_FLAG    citext,
    ACCOUNT_FLAG    citext,
    ACC_BRANCH_CODE citext
);

-- System values by type/subtype/name (UPDATE_GL_LOV_MASTER, GET_CURRENT_MONTH/YEAR).
CREATE TABLE IF NOT EXISTS GL_LOV_MASTER (
    TYPE        citext       NOT NULL,
    SUBTYPE     citext,
    ITEM_NAME   citext       NOT NULL,
    ITEM_VALUE  citext,
    USER_ID     citext,
    UPDATE_DATE timestamp
);
CREATE UNIQUE INDEX IF NOT EXISTS GL_LOV_MASTER_KEY ON GL_LOV_MASTER (TYPE, (coalesce(SUBTYPE, '')), ITEM_NAME);

-- Month locks. Column order matters: GLLOCK inserts without a column list.
-- GL_LOCK_FLAG '*' = locked; NULL (or anything else) = open.
CREATE TABLE IF NOT EXISTS GL_YEARMONTH_LOCK (
    LOCK_YEAR    integer     NOT NULL,
    LOCK_MONTH   integer     NOT NULL,
    GL_LOCK_FLAG citext,
    USER_ID      citext,
    UPDATE_DATE  timestamp,
    PRIMARY KEY (LOCK_YEAR, LOCK_MONTH)
);

-- Account branches: ACC_BRANCH_CODE is the one-letter code of an account database ('M', 'E').
CREATE TABLE IF NOT EXISTS CS_ACCOUNT_BRANCH (
    ACC_BRANCH_CODE citext      PRIMARY KEY,
    BRANCH_CODE     citext
);

-- Journal books (SelectBookDialog, GL09B, GL02A).
CREATE TABLE IF NOT EXISTS GL_JOURNAL_TYPE (
    BOOK_NO       integer      PRIMARY KEY,
    BOOK_NAME_THA citext,
    BOOK_NAME_ENG citext,
    BOOK_ABBR     citext,
    PRN_FLAG      citext,
    DISPLAY1      citext,
    DISPLAY2      citext,
    DISPLAY3      citext,
    COL1          citext,
    COL2          citext,
    COL3          citext,
    COL4          citext,
    COL5          citext,
    COL6          citext,
    AC1           citext,
    AC2           citext,
    AC3           citext,
    AC4           citext,
    AC5           citext,
    AC6           citext,
    USER_ID       citext,
    UPDATE_DATE   timestamp
);
-- Sections of a journal line ("00" = none).
CREATE TABLE IF NOT EXISTS GL_SECTION (
    SECT_NO citext     PRIMARY KEY
);

-- Chart of accounts, per year. ACC_TYPE '0' posting, '1' main, '2' head, '3' total;
-- ACC_BALANCE '0' none, '1' debit, '2' credit; ACC_LEVEL '1'..'5'; ACC_SUMMARY 'Y'/'N'/NULL.
CREATE TABLE IF NOT EXISTS GL_CHART (
    ACC_YEAR     integer      NOT NULL,
    ACC_NO       citext       NOT NULL,
    ACC_NAME_THA citext,
    ACC_NAME_ENG citext,
    ACC_TYPE     citext,
    ACC_BALANCE  citext,
    ACC_LEVEL    citext,
    ACC_SUMMARY  citext,
    ACC_DESC1    citext,
    ACC_DESC2    citext,
    USER_ID      citext,
    UPDATE_DATE  timestamp,
    PRIMARY KEY (ACC_YEAR, ACC_NO)
);

-- Balances per branch, year and account: AC00 brought forward (credit negative), AC01..AC12 the
-- months, AC__ and ACZZ the slots before and after them. ACC_NO has room for the '-@1' suffix that
-- GL07A gives a deleted account's row.
CREATE TABLE IF NOT EXISTS GL_CHART_DATA (
    BRANCH_CODE citext         NOT NULL,
    ACC_YEAR    integer        NOT NULL,
    ACC_NO      citext         NOT NULL,
    AC__        numeric(18,2)  NOT NULL DEFAULT 0,
    ACZZ        numeric(18,2)  NOT NULL DEFAULT 0,
    AC00        numeric(18,2)  NOT NULL DEFAULT 0,
    AC01        numeric(18,2)  NOT NULL DEFAULT 0,
    AC02        numeric(18,2)  NOT NULL DEFAULT 0,
    AC03        numeric(18,2)  NOT NULL DEFAULT 0,
    AC04        numeric(18,2)  NOT NULL DEFAULT 0,
    AC05        numeric(18,2)  NOT NULL DEFAULT 0,
    AC06        numeric(18,2)  NOT NULL DEFAULT 0,
    AC07        numeric(18,2)  NOT NULL DEFAULT 0,
    AC08        numeric(18,2)  NOT NULL DEFAULT 0,
    AC09        numeric(18,2)  NOT NULL DEFAULT 0,
    AC10        numeric(18,2)  NOT NULL DEFAULT 0,
    AC11        numeric(18,2)  NOT NULL DEFAULT 0,
    AC12        numeric(18,2)  NOT NULL DEFAULT 0,
    USER_ID     citext,
    UPDATE_DATE timestamp,
    PRIMARY KEY (BRANCH_CODE, ACC_YEAR, ACC_NO)
);

-- Journal vouchers. BOOK_DATE is the day of the month as typed ("1".."31"); GL02A compares it
-- with text ('' = @BOOK_DATE or BOOK_DATE = @BOOK_DATE). REF2 is a date.
CREATE TABLE IF NOT EXISTS GL_JOURNAL_HEADER (
    BRANCH_CODE citext       NOT NULL,
    BOOK_YEAR   integer      NOT NULL,
    BOOK_MONTH  integer      NOT NULL,
    BOOK_NO     integer      NOT NULL,
    TRANS_NO    citext       NOT NULL,
    BOOK_DATE   citext,
    REF1        citext,
    REF2        date,
    DESC1       citext,
    DESC2       citext,
    DESC3       citext,
    USER_ID     citext,
    UPDATE_DATE timestamp,
    PRIMARY KEY (BRANCH_CODE, BOOK_YEAR, BOOK_MONTH, BOOK_NO, TRANS_NO)
);

-- Voucher lines: ITEM_NO is the screen slot 1..15; DEBIT_CREDIT '1' debit, '2' credit.
CREATE TABLE IF NOT EXISTS GL_JOURNAL_ITEM (
    BRANCH_CODE  citext         NOT NULL,
    BOOK_YEAR    integer        NOT NULL,
    BOOK_MONTH   integer        NOT NULL,
    BOOK_NO      integer        NOT NULL,
    TRANS_NO     citext         NOT NULL,
    ITEM_NO      integer        NOT NULL,
    BOOK_DATE    citext,
    ACC_NO       citext,
    SECT_NO      citext,
    DEBIT_CREDIT citext,
    WEIGHT       numeric(18,2),
    AMOUNT       numeric(18,2),
    USER_ID      citext,
    UPDATE_DATE  timestamp,
    PRIMARY KEY (BRANCH_CODE, BOOK_YEAR, BOOK_MONTH, BOOK_NO, TRANS_NO, ITEM_NO)
);

-- Customers.
CREATE TABLE IF NOT EXISTS CS_CUSTOMER (
    CUST_CODE citext      PRIMARY KEY,
    CUST_NAME citext
);

-- Customer -> receivable/revenue accounts per year (GL10; GL10 keys it by customer and year).
CREATE TABLE IF NOT EXISTS GL_SALES_JOURNAL_MAPPING (
    CUST_CODE         citext       NOT NULL,
    ACC_YEAR          integer      NOT NULL,
    ITEM_NO           integer      NOT NULL,
    CONSIGN_OWNSTOCK  citext,
    MAT_ABV           citext,
    ACC_RECEIVABLE_NO citext,
    ACC_REVENUE_NO    citext,
    REMARK            citext,
    USER_ID           citext,
    UPDATE_DATE       timestamp,
    PRIMARY KEY (CUST_CODE, ACC_YEAR, ITEM_NO)
);

-- Vouchers made by the automatic sales / note journals (GL02D, GL02E list it).
CREATE TABLE IF NOT EXISTS GL_SALES_JOURNAL_HISTORY (
    ACC_YEAR        integer       NOT NULL,
    ACC_MONTH       integer       NOT NULL,
    CUST_CODE       citext,
    TRANS_NO        citext,
    TOTAL_WT        numeric(18,2),
    TOTAL_AMT       numeric(18,2),
    TOTAL_VAT       numeric(18,2),
    RUNNING_PATTERN citext,
    RUNNING_DIGIT   integer,
    RUNNING_BEGIN   citext,
    BRANCH_CODE     citext,   -- with BOOK_NO: the voucher a row stands for, so that a new run
    BOOK_NO         integer       -- of GL02D/GL02E replaces the vouchers of the last one
);

-- Vendors; CANCEL_FLAG NULL = active.
CREATE TABLE IF NOT EXISTS PS_VENDER (
    VCODE       citext      PRIMARY KEY,
    VNAME       citext,
    CANCEL_FLAG citext
);

-- Vendor -> purchase account per year (GL08 deletes a year's rows and inserts the grid again).
CREATE TABLE IF NOT EXISTS PS_PURCHASE_MAPPING (
    YEAR     integer      NOT NULL,
    ACC_NO   citext,
    ACC_NAME citext,
    VCODE    citext,
    VNAME    citext
);

-- Report work tables, emptied and filled by GL17A-F / GL18A-F, read by the GL05A-F reports.
CREATE TABLE IF NOT EXISTS GL05A (
    MONTH        integer,
    ACC_NO       citext,
    ACC_NAME_THA citext,
    ACC_NAME_ENG citext,
    BEGIN_AMT    numeric(18,2),
    CUR_DR_AMT   numeric(18,2),
    CUR_CR_AMT   numeric(18,2),
    IN_DR_AMT    numeric(18,2),
    IN_CR_AMT    numeric(18,2),
    BAL_DR_AMT   numeric(18,2),
    BAL_CR_AMT   numeric(18,2)
);
CREATE TABLE IF NOT EXISTS GL05B (
    MONTH        integer,
    ACC_NO       citext,
    ACC_NAME_THA citext,
    ACC_NAME_ENG citext,
    ACC_TYPE     citext,
    THIS_COL1    numeric(18,2),
    THIS_COL2    numeric(18,2),
    PREV_COL1    numeric(18,2),
    PREV_COL2    numeric(18,2)
);
CREATE TABLE IF NOT EXISTS GL05C (LIKE GL05B);
CREATE TABLE IF NOT EXISTS GL05D (LIKE GL05B);
CREATE TABLE IF NOT EXISTS GL05E (LIKE GL05B);
CREATE TABLE IF NOT EXISTS GL05F (LIKE GL05B);
