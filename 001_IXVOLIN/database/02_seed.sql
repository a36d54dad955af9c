-- Rows the program needs and cannot create itself. Re-runnable: existing rows are left as they are.

-- The journal books that GL02A picks with SelectBookDialog (list position + 1 = BOOK_NO).
-- DISPLAY1..3 are GL02A's captions of the voucher number, REF1 and REF2 (a date).
INSERT INTO GL_JOURNAL_TYPE (BOOK_NO, BOOK_NAME_THA, BOOK_NAME_ENG, BOOK_ABBR, DISPLAY1, DISPLAY2, DISPLAY3, USER_ID, UPDATE_DATE)
VALUES (1, 'สมุดซื้อ',          'Purchase Journal',       'PJ', 'VOUCHER NO.', 'INVOICE NO.', 'INVOICE DATE', 'SYSTEM', localtimestamp),
       (2, 'สมุดขาย',           'Sale Journal',           'SJ', 'VOUCHER NO.', 'INVOICE NO.', 'INVOICE DATE', 'SYSTEM', localtimestamp),
       (3, 'สมุดเงินสดรับ',       'Cash Receipt Journal',   'CR', 'VOUCHER NO.', 'RECEIPT NO.', 'RECEIPT DATE', 'SYSTEM', localtimestamp),
       (4, 'สมุดเงินสดจ่าย',      'Cash Payment Journal',   'CP', 'VOUCHER NO.', 'PAYMENT NO.', 'PAYMENT DATE', 'SYSTEM', localtimestamp),
       (5, 'สมุดเช็ครับ',         'Cheque Receipt Journal', 'QR', 'VOUCHER NO.', 'CHEQUE NO.',  'CHEQUE DATE',  'SYSTEM', localtimestamp),
       (6, 'สมุดเช็คจ่าย',        'Cheque Payment Journal', 'QP', 'VOUCHER NO.', 'CHEQUE NO.',  'CHEQUE DATE',  'SYSTEM', localtimestamp),
       (7, 'สมุดรายวันทั่วไป',     'General Journal',        'GJ', 'VOUCHER NO.', 'REF. NO.',    'REF. DATE',    'SYSTEM', localtimestamp)
ON CONFLICT (BOOK_NO) DO NOTHING;

-- The account branches of the two account databases (GL03 and GL06 list the login's branch).
INSERT INTO CS_ACCOUNT_BRANCH (ACC_BRANCH_CODE, BRANCH_CODE)
VALUES ('M', 'MAIN'), ('E', 'EV')
ON CONFLICT (ACC_BRANCH_CODE) DO NOTHING;

-- Section "00" (= no section), the one every posting account line takes by default.
INSERT INTO GL_SECTION (SECT_NO) VALUES ('00') ON CONFLICT (SECT_NO) DO NOTHING;

-- The working period: the month and year at load time.
INSERT INTO GL_LOV_MASTER (TYPE, SUBTYPE, ITEM_NAME, ITEM_VALUE, USER_ID, UPDATE_DATE)
SELECT 'SYSDATA', NULL, V.ITEM_NAME, V.ITEM_VALUE, 'SYSTEM', localtimestamp
  FROM (VALUES ('CURRENT_MONTH', extract(month FROM current_date)::integer::text),
               ('CURRENT_YEAR',  extract(year  FROM current_date)::integer::text)) AS V (ITEM_NAME, ITEM_VALUE)
 WHERE NOT EXISTS (SELECT 1 FROM GL_LOV_MASTER L
                    WHERE L.TYPE = 'SYSDATA' AND L.SUBTYPE IS NULL AND L.ITEM_NAME = V.ITEM_NAME);

-- One open (unlocked) row for the month before the load-time period: the lock screen then lists
-- that month's year, where the user can lock the month that GL03 requires locked before it closes
-- the first working month.
INSERT INTO GL_YEARMONTH_LOCK (LOCK_YEAR, LOCK_MONTH, GL_LOCK_FLAG, USER_ID, UPDATE_DATE)
SELECT extract(year FROM P.D)::integer, extract(month FROM P.D)::integer, NULL, 'SYSTEM', localtimestamp
  FROM (SELECT (date_trunc('month', current_date) - interval '1 month') AS D) AS P
 WHERE NOT EXISTS (SELECT 1 FROM GL_YEARMONTH_LOCK);

-- One login user per level; the branch is that of the account database being loaded.
INSERT INTO CS_USER (USER_ID, PASSWORD, USER_NAME, USER_LEVEL, MANAGER_FLAG, ACCOUNT_FLAG, ACC_BRANCH_CODE)
SELECT U.USER_ID, U.PASSWORD, U.USER_NAME, U.USER_LEVEL, U.MANAGER_FLAG, 'Y',
       CASE WHEN current_schema() = 'lorroza_account_ev' THEN 'E' ELSE 'M' END
  FROM (VALUES ('USER1', '1111', 'USER1', '1', 'Y'),
               ('USER2', '2222', 'USER2', '2', 'N'),
               ('USER3', '3333', 'USER3', '3', 'N')) AS U (USER_ID, PASSWORD, USER_NAME, USER_LEVEL, MANAGER_FLAG)
ON CONFLICT (USER_ID) DO NOTHING;
