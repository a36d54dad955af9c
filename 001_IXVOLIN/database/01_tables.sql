-- Tables of one account database (loaded once per schema, after SET search_path TO <schema>, public).
-- Columns are those the screens read and write; types let the code's statements run as they would
-- on SQL Server (years, months, book and item numbers are integers because callers send them both
-- as numbers and as text such as "2", "02"; codes and names are varchar; money is numeric(18,2)).

-- Login users (LoginForm). USER_LEVEL "1"/"2" see every menu, "3" loses processing and lock menus.
CREATE TABLE IF NOT EXISTS CS_USER (
    USER_ID         varchar(20)  PRIMARY KEY,
    PASSWORD        varchar(50),
    USER_NAME       varchar(100),
    USER_LEVEL      varchar(1),
    MANAGER_FLAG    varchar(1),
    ACCOUNT_FLAG    varchar(1),
    ACC_BRANCH_CODE varchar(1)
);

-- System values by type/subtype/name (UPDATE_GL_LOV_MASTER, GET_CURRENT_MONTH/YEAR).
CREATE TABLE IF NOT EXISTS GL_LOV_MASTER (
    TYPE        varchar(20)  NOT NULL,
    SUBTYPE     varchar(20),
    ITEM_NAME   varchar(50)  NOT NULL,
    ITEM_VALUE  varchar(255),
    USER_ID     varchar(20),
    UPDATE_DATE timestamp
);
CREATE UNIQUE INDEX IF NOT EXISTS GL_LOV_MASTER_KEY ON GL_LOV_MASTER (TYPE, (coalesce(SUBTYPE, '')), ITEM_NAME);

-- Month locks. Column order matters: GLLOCK inserts without a column list.
-- GL_LOCK_FLAG '*' = locked; NULL (or anything else) = open.
CREATE TABLE IF NOT EXISTS GL_YEARMONTH_LOCK (
    LOCK_YEAR    integer     NOT NULL,
    LOCK_MONTH   integer     NOT NULL,
    GL_LOCK_FLAG varchar(1),
    USER_ID      varchar(20),
    UPDATE_DATE  timestamp,
    PRIMARY KEY (LOCK_YEAR, LOCK_MONTH)
);

-- Account branches: ACC_BRANCH_CODE is the one-letter code of an account database ('M', 'E').
CREATE TABLE IF NOT EXISTS CS_ACCOUNT_BRANCH (
    ACC_BRANCH_CODE varchar(10) PRIMARY KEY,
    BRANCH_CODE     varchar(50)
);

-- Journal books (SelectBookDialog, GL09B, GL02A).
CREATE TABLE IF NOT EXISTS GL_JOURNAL_TYPE (
    BOOK_NO       integer      PRIMARY KEY,
    BOOK_NAME_THA varchar(100),
    BOOK_NAME_ENG varchar(100),
    BOOK_ABBR     varchar(10),
    PRN_FLAG      varchar(1),
    DISPLAY1      varchar(50),
    DISPLAY2      varchar(50),
    DISPLAY3      varchar(50),
    COL1          varchar(50),
    COL2          varchar(50),
    COL3          varchar(50),
    COL4          varchar(50),
    COL5          varchar(50),
    COL6          varchar(50),
    AC1           varchar(20),
    AC2           varchar(20),
    AC3           varchar(20),
    AC4           varchar(20),
    AC5           varchar(20),
    AC6           varchar(20),
    USER_ID       varchar(20),
    UPDATE_DATE   timestamp
);
-- Sections of a journal line ("00" = none).
CREATE TABLE IF NOT EXISTS GL_SECTION (
    SECT_NO varchar(2) PRIMARY KEY
);

-- Chart of accounts, per year. ACC_TYPE '0' posting, '1' main, '2' head, '3' total;
-- ACC_BALANCE '0' none, '1' debit, '2' credit; ACC_LEVEL '1'..'5'; ACC_SUMMARY 'Y'/'N'/NULL.
CREATE TABLE IF NOT EXISTS GL_CHART (
    ACC_YEAR     integer      NOT NULL,
    ACC_NO       varchar(20)  NOT NULL,
    ACC_NAME_THA varchar(255),
    ACC_NAME_ENG varchar(255),
    ACC_TYPE     varchar(1),
    ACC_BALANCE  varchar(1),
    ACC_LEVEL    varchar(1),
    ACC_SUMMARY  varchar(1),
    ACC_DESC1    varchar(255),
    ACC_DESC2    varchar(255),
    USER_ID      varchar(20),
    UPDATE_DATE  timestamp,
    PRIMARY KEY (ACC_YEAR, ACC_NO)
);

-- Balances per branch, year and account: AC00 brought forward (credit negative), AC01..AC12 the
-- months, AC__ and ACZZ the slots before and after them. ACC_NO has room for the '-@1' suffix that
-- GL07A gives a deleted account's row.
CREATE TABLE IF NOT EXISTS GL_CHART_DATA (
    BRANCH_CODE varchar(1)     NOT NULL,
    ACC_YEAR    integer        NOT NULL,
    ACC_NO      varchar(20)    NOT NULL,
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
    USER_ID     varchar(20),
    UPDATE_DATE timestamp,
    PRIMARY KEY (BRANCH_CODE, ACC_YEAR, ACC_NO)
);

-- Journal vouchers. BOOK_DATE is the day of the month as typed ("1".."31"); GL02A compares it
-- with text ('' = @BOOK_DATE or BOOK_DATE = @BOOK_DATE). REF2 is a date.
CREATE TABLE IF NOT EXISTS GL_JOURNAL_HEADER (
    BRANCH_CODE varchar(1)   NOT NULL,
    BOOK_YEAR   integer      NOT NULL,
    BOOK_MONTH  integer      NOT NULL,
    BOOK_NO     integer      NOT NULL,
    TRANS_NO    varchar(30)  NOT NULL,
    BOOK_DATE   varchar(2),
    REF1        varchar(100),
    REF2        date,
    DESC1       varchar(255),
    DESC2       varchar(255),
    DESC3       varchar(255),
    USER_ID     varchar(20),
    UPDATE_DATE timestamp,
    PRIMARY KEY (BRANCH_CODE, BOOK_YEAR, BOOK_MONTH, BOOK_NO, TRANS_NO)
);

-- Voucher lines: ITEM_NO is the screen slot 1..15; DEBIT_CREDIT '1' debit, '2' credit.
CREATE TABLE IF NOT EXISTS GL_JOURNAL_ITEM (
    BRANCH_CODE  varchar(1)     NOT NULL,
    BOOK_YEAR    integer        NOT NULL,
    BOOK_MONTH   integer        NOT NULL,
    BOOK_NO      integer        NOT NULL,
    TRANS_NO     varchar(30)    NOT NULL,
    ITEM_NO      integer        NOT NULL,
    BOOK_DATE    varchar(2),
    ACC_NO       varchar(20),
    SECT_NO      varchar(2),
    DEBIT_CREDIT varchar(1),
    WEIGHT       numeric(18,2),
    AMOUNT       numeric(18,2),
    USER_ID      varchar(20),
    UPDATE_DATE  timestamp,
    PRIMARY KEY (BRANCH_CODE, BOOK_YEAR, BOOK_MONTH, BOOK_NO, TRANS_NO, ITEM_NO)
);

-- Customers.
CREATE TABLE IF NOT EXISTS CS_CUSTOMER (
    CUST_CODE varchar(20) PRIMARY KEY,
    CUST_NAME varchar(255)
);

-- Customer -> receivable/revenue accounts per year (GL10; GL10 keys it by customer and year).
CREATE TABLE IF NOT EXISTS GL_SALES_JOURNAL_MAPPING (
    CUST_CODE         varchar(20)  NOT NULL,
    ACC_YEAR          integer      NOT NULL,
    ITEM_NO           integer      NOT NULL,
    CONSIGN_OWNSTOCK  varchar(3),
    MAT_ABV           varchar(10),
    ACC_RECEIVABLE_NO varchar(20),
    ACC_REVENUE_NO    varchar(20),
    REMARK            varchar(255),
    USER_ID           varchar(20),
    UPDATE_DATE       timestamp,
    PRIMARY KEY (CUST_CODE, ACC_YEAR, ITEM_NO)
);

-- Vouchers made by the automatic sales / note journals (GL02D, GL02E list it).
CREATE TABLE IF NOT EXISTS GL_SALES_JOURNAL_HISTORY (
    ACC_YEAR        integer       NOT NULL,
    ACC_MONTH       integer       NOT NULL,
    CUST_CODE       varchar(20),
    TRANS_NO        varchar(30),
    TOTAL_WT        numeric(18,2),
    TOTAL_AMT       numeric(18,2),
    TOTAL_VAT       numeric(18,2),
    RUNNING_PATTERN varchar(30),
    RUNNING_DIGIT   integer,
    RUNNING_BEGIN   varchar(20),
    BRANCH_CODE     varchar(1),   -- with BOOK_NO: the voucher a row stands for, so that a new run
    BOOK_NO         integer       -- of GL02D/GL02E replaces the vouchers of the last one
);

-- Vendors; CANCEL_FLAG NULL = active.
CREATE TABLE IF NOT EXISTS PS_VENDER (
    VCODE       varchar(20) PRIMARY KEY,
    VNAME       varchar(255),
    CANCEL_FLAG varchar(1)
);

-- Vendor -> purchase account per year (GL08 deletes a year's rows and inserts the grid again).
CREATE TABLE IF NOT EXISTS PS_PURCHASE_MAPPING (
    YEAR     integer      NOT NULL,
    ACC_NO   varchar(20),
    ACC_NAME varchar(255),
    VCODE    varchar(20),
    VNAME    varchar(255)
);

-- Report work tables, emptied and filled by GL17A-F / GL18A-F, read by the GL05A-F reports.
CREATE TABLE IF NOT EXISTS GL05A (
    MONTH        integer,
    ACC_NO       varchar(20),
    ACC_NAME_THA varchar(255),
    ACC_NAME_ENG varchar(255),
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
    ACC_NO       varchar(20),
    ACC_NAME_THA varchar(255),
    ACC_NAME_ENG varchar(255),
    ACC_TYPE     varchar(10),
    THIS_COL1    numeric(18,2),
    THIS_COL2    numeric(18,2),
    PREV_COL1    numeric(18,2),
    PREV_COL2    numeric(18,2)
);
CREATE TABLE IF NOT EXISTS GL05C (LIKE GL05B);
CREATE TABLE IF NOT EXISTS GL05D (LIKE GL05B);
CREATE TABLE IF NOT EXISTS GL05E (LIKE GL05B);
CREATE TABLE IF NOT EXISTS GL05F (LIKE GL05B);
