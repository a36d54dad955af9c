-- Automatic journals: GL02D (sales), GL02E (debit/credit notes), GL02F (purchases), GL02EV (inventory).
--
-- Vouchers go to the books of 02_seed.sql: 2 sales journal (GL02D), 7 general journal (GL02E),
-- 1 purchase journal (GL02F). Each voucher is dated the last day of its month. Amounts are signed
-- the ledger's way: debit positive, credit negative.
--
-- Accounts: the customer's or vendor's own account comes from its mapping screen (GL10 keeps
-- GL_SALES_JOURNAL_MAPPING.ACC_RECEIVABLE_NO, GL08 keeps PS_PURCHASE_MAPPING.ACC_NO); the account of
-- what was sold or bought (revenue, purchases) comes with the sales or purchase rows (ACC_NO), as no
-- screen keeps it (GL10 always writes ACC_REVENUE_NO NULL).

-- Sales per customer, revenue account and month: filled by the sales part of the larger program;
-- GL02D reads it. TOTAL_VAT is only shown in GL_SALES_JOURNAL_HISTORY (no account takes it).
CREATE TABLE IF NOT EXISTS SL_SALES_SUMMARY (
    ACC_YEAR  integer       NOT NULL,
    ACC_MONTH integer       NOT NULL,
    CUST_CODE citext        NOT NULL,
    ACC_NO    citext        NOT NULL,
    TOTAL_WT  numeric(18,2) NOT NULL DEFAULT 0,
    TOTAL_AMT numeric(18,2) NOT NULL DEFAULT 0,
    TOTAL_VAT numeric(18,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (ACC_YEAR, ACC_MONTH, CUST_CODE, ACC_NO)
);

-- Debit notes ('D') and credit notes ('C') of the month with their revenue account, amounts
-- positive: filled by the sales part of the larger program; GL02E makes one voucher per note,
-- numbered with the note's DOC_NO.
CREATE TABLE IF NOT EXISTS SL_DEBIT_CREDIT_NOTE (
    ACC_YEAR   integer       NOT NULL,
    ACC_MONTH  integer       NOT NULL,
    DOC_NO     citext        NOT NULL,
    DN_CN_FLAG citext        NOT NULL,
    CUST_CODE  citext        NOT NULL,
    ACC_NO     citext        NOT NULL,
    TOTAL_WT   numeric(18,2) NOT NULL DEFAULT 0,
    TOTAL_AMT  numeric(18,2) NOT NULL DEFAULT 0,
    TOTAL_VAT  numeric(18,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (ACC_YEAR, ACC_MONTH, DOC_NO)
);

-- Purchases per vendor, purchase account and month: filled by the purchase part of the larger
-- program; GL02F reads it.
CREATE TABLE IF NOT EXISTS PS_PURCHASE_SUMMARY (
    ACC_YEAR  integer       NOT NULL,
    ACC_MONTH integer       NOT NULL,
    VCODE     citext        NOT NULL,
    ACC_NO    citext        NOT NULL,
    TOTAL_AMT numeric(18,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (ACC_YEAR, ACC_MONTH, VCODE, ACC_NO)
);

-- Month-end inventory value per GL account: filled by the inventory part of the larger program;
-- GL02EV_EXEC offers it.
CREATE TABLE IF NOT EXISTS IV_INVENTORY_VALUE (
    ACC_YEAR  integer       NOT NULL,
    ACC_MONTH integer       NOT NULL,
    ACC_NO    citext        NOT NULL,
    AMOUNT    numeric(18,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (ACC_YEAR, ACC_MONTH, ACC_NO)
);

-- Inventory amounts as saved (and corrected) on GL02EV, per branch, period and account.
CREATE TABLE IF NOT EXISTS GL_INVENTORY_EV (
    BRANCH_CODE citext        NOT NULL,
    BOOK_YEAR   integer       NOT NULL,
    BOOK_MONTH  integer       NOT NULL,
    ACC_NO      citext        NOT NULL,
    AMOUNT      numeric(18,2) NOT NULL DEFAULT 0,
    USER_ID     citext,
    UPDATE_DATE timestamp,
    PRIMARY KEY (BRANCH_CODE, BOOK_YEAR, BOOK_MONTH, ACC_NO)
);

-- Refuses a locked month (GL_YEARMONTH_LOCK flag '*').
CREATE OR REPLACE FUNCTION GL02_CHECK_OPEN(p_year integer, p_month integer) RETURNS void
LANGUAGE plpgsql SET search_path FROM CURRENT AS $$
BEGIN
    IF p_year IS NULL OR p_month IS NULL OR p_month NOT BETWEEN 1 AND 12 THEN
        RAISE EXCEPTION 'เดือน/ปี ไม่ถูกต้อง (month %, year %)', p_month, p_year;
    END IF;
    IF IS_YEARMONTH_LOCKED_GL(p_year, p_month) = 'Y' THEN
        RAISE EXCEPTION 'เดือน % - ปี % มีการล็อกข้อมูลสำหรับประมวลผลแล้ว ไม่สามารถแก้ไขได้', p_month, p_year;
    END IF;
END
$$;

-- The account branch of a login user (CS_USER.ACC_BRANCH_CODE), for the procedures the forms send
-- no branch to.
CREATE OR REPLACE FUNCTION GL02_USER_BRANCH(p_user_id citext) RETURNS citext
LANGUAGE plpgsql STABLE SET search_path FROM CURRENT AS $$
DECLARE
    v_branch citext;
BEGIN
    SELECT U.ACC_BRANCH_CODE INTO v_branch FROM CS_USER U WHERE U.USER_ID = p_user_id;
    IF coalesce(v_branch, '') = '' THEN
        RAISE EXCEPTION 'ไม่พบสาขาบัญชีของผู้ใช้ % (CS_USER.ACC_BRANCH_CODE)', p_user_id;
    END IF;
    RETURN v_branch;
END
$$;

-- A customer's receivable account for the year: that of its first GL10 mapping
-- (GL_SALES_JOURNAL_MAPPING.ACC_RECEIVABLE_NO). Refuses a customer without one.
CREATE OR REPLACE FUNCTION GL02_RECEIVABLE(p_cust_code citext, p_year integer) RETURNS citext
LANGUAGE plpgsql STABLE SET search_path FROM CURRENT AS $$
DECLARE
    v_acc citext;
BEGIN
    SELECT M.ACC_RECEIVABLE_NO INTO v_acc FROM GL_SALES_JOURNAL_MAPPING M
     WHERE M.CUST_CODE = p_cust_code AND M.ACC_YEAR = p_year
     ORDER BY M.ITEM_NO LIMIT 1;
    IF coalesce(v_acc, '') = '' THEN
        RAISE EXCEPTION 'ไม่พบบัญชีลูกหนี้ของลูกค้า % ปี % (GL10 Sales Journal Mapping)', p_cust_code, p_year;
    END IF;
    RETURN v_acc;
END
$$;

-- Writes one voucher: header and lines. p_amount holds the signed amounts (debit > 0, credit < 0) of
-- the accounts in p_acc_no; zero lines are left out. Refuses a book missing from GL_JOURNAL_TYPE, a
-- number already used in that book and period, an account that is not a posting account of the
-- year's chart, and an unbalanced voucher.
CREATE OR REPLACE FUNCTION GL02_AUTO_VOUCHER(
    p_branch_code citext,
    p_year        integer,
    p_month       integer,
    p_book_no     integer,
    p_trans_no    citext,
    p_ref1        citext,
    p_desc1       citext,
    p_desc2       citext,
    p_acc_no      citext[],
    p_amount      numeric[],
    p_weight      numeric[],
    p_user_id     citext
) RETURNS void
LANGUAGE plpgsql SET search_path FROM CURRENT AS $$
DECLARE
    v_last date := (make_date(p_year, p_month, 1) + interval '1 month - 1 day')::date;
    v_acc  citext;
BEGIN
    IF NOT EXISTS (SELECT 1 FROM GL_JOURNAL_TYPE B WHERE B.BOOK_NO = p_book_no) THEN
        RAISE EXCEPTION 'ไม่พบสมุดรายวัน (GL_JOURNAL_TYPE BOOK_NO %)', p_book_no;
    END IF;
    IF EXISTS (SELECT 1 FROM GL_JOURNAL_HEADER H
                WHERE H.BRANCH_CODE = p_branch_code AND H.BOOK_YEAR = p_year AND H.BOOK_MONTH = p_month
                  AND H.BOOK_NO = p_book_no AND H.TRANS_NO = p_trans_no) THEN
        RAISE EXCEPTION 'หมายเลข % นี้ ถูกใช้แล้ว (สมุด %, เดือน % - ปี %)', p_trans_no, p_book_no, p_month, p_year;
    END IF;
    SELECT L.ACC INTO v_acc
      FROM unnest(p_acc_no, p_amount) AS L (ACC, AMT)
     WHERE L.AMT <> 0
       AND NOT EXISTS (SELECT 1 FROM GL_CHART C
                        WHERE C.ACC_YEAR = p_year AND C.ACC_NO = L.ACC AND C.ACC_TYPE = '0')
     LIMIT 1;
    IF FOUND THEN
        RAISE EXCEPTION 'ไม่พบ A/C No. % (บัญชีย่อย ACC_TYPE 0) ในผังบัญชีปี % (voucher %)',
            coalesce(v_acc, '(ว่าง)'), p_year, p_trans_no;
    END IF;
    IF (SELECT sum(A) FROM unnest(p_amount) AS A) <> 0 THEN
        RAISE EXCEPTION 'GL02_AUTO_VOUCHER: voucher % does not balance', p_trans_no;
    END IF;

    INSERT INTO GL_JOURNAL_HEADER (BRANCH_CODE, BOOK_YEAR, BOOK_MONTH, BOOK_NO, TRANS_NO, BOOK_DATE,
                                   REF1, REF2, DESC1, DESC2, DESC3, USER_ID, UPDATE_DATE)
    VALUES (p_branch_code, p_year, p_month, p_book_no, p_trans_no, extract(day FROM v_last)::integer::text,
            p_ref1, v_last, p_desc1, p_desc2, NULL, p_user_id, localtimestamp);

    INSERT INTO GL_JOURNAL_ITEM (BRANCH_CODE, BOOK_YEAR, BOOK_MONTH, BOOK_NO, TRANS_NO, ITEM_NO, BOOK_DATE,
                                 ACC_NO, SECT_NO, DEBIT_CREDIT, WEIGHT, AMOUNT, USER_ID, UPDATE_DATE)
    SELECT p_branch_code, p_year, p_month, p_book_no, p_trans_no, row_number() OVER (ORDER BY L.ORD),
           extract(day FROM v_last)::integer::text, L.ACC, '00', CASE WHEN L.AMT > 0 THEN '1' ELSE '2' END,
           coalesce(L.WT, 0), abs(L.AMT), p_user_id, localtimestamp
      FROM unnest(p_acc_no, p_amount, p_weight) WITH ORDINALITY AS L (ACC, AMT, WT, ORD)
     WHERE L.AMT <> 0;
END
$$;

-- Deletes the vouchers recorded in GL_SALES_JOURNAL_HISTORY for a branch, period, book and customer
-- range (NULL: no bound), and their history rows (GL02D and GL02E replace what their previous run
-- made).
CREATE OR REPLACE FUNCTION GL02_DROP_HISTORY(
    p_branch_code citext, p_year integer, p_month integer, p_book_no integer,
    p_cust_code_from citext, p_cust_code_to citext
) RETURNS void
LANGUAGE plpgsql SET search_path FROM CURRENT AS $$
BEGIN
    WITH S AS (
        DELETE FROM GL_SALES_JOURNAL_HISTORY S
         WHERE S.BRANCH_CODE = p_branch_code AND S.ACC_YEAR = p_year AND S.ACC_MONTH = p_month
           AND S.BOOK_NO = p_book_no
           AND (p_cust_code_from IS NULL OR S.CUST_CODE >= p_cust_code_from)
           AND (p_cust_code_to IS NULL OR S.CUST_CODE <= p_cust_code_to)
        RETURNING S.TRANS_NO
    ), I AS (
        DELETE FROM GL_JOURNAL_ITEM I
         USING S
         WHERE I.BRANCH_CODE = p_branch_code AND I.BOOK_YEAR = p_year AND I.BOOK_MONTH = p_month
           AND I.BOOK_NO = p_book_no AND I.TRANS_NO = S.TRANS_NO
    )
    DELETE FROM GL_JOURNAL_HEADER H
     USING S
     WHERE H.BRANCH_CODE = p_branch_code AND H.BOOK_YEAR = p_year AND H.BOOK_MONTH = p_month
       AND H.BOOK_NO = p_book_no AND H.TRANS_NO = S.TRANS_NO;
END
$$;

-- GL02D: one sales voucher (book 2) per customer of the range with sales in the month: DR the
-- customer's receivable (GL_SALES_JOURNAL_MAPPING, GL10) with the total, CR each revenue account of
-- the sales rows with its amount and weight. TRANS_NO = pattern (the grid's "Prefix") + running
-- number zero-padded to the digit count, counting up from the start number in customer-code order.
-- Each voucher is recorded in GL_SALES_JOURNAL_HISTORY. Vouchers of an earlier run for the same
-- customers and month are replaced.
CREATE OR REPLACE FUNCTION GL02D_EXEC(
    p_branch_code     citext,
    p_acc_year        integer,
    p_acc_month       integer,
    p_cust_code_from  citext,
    p_cust_code_to    citext,
    p_running_pattern citext,
    p_running_digit   integer,
    p_running_begin   citext,
    p_user_id         citext
) RETURNS void
LANGUAGE plpgsql SET search_path FROM CURRENT AS $$
DECLARE
    v_no    bigint;
    v_trans citext;
    v_ar    citext;
    r       record;
BEGIN
    PERFORM GL02_CHECK_OPEN(p_acc_year, p_acc_month);
    IF coalesce(p_branch_code, '') = '' THEN
        RAISE EXCEPTION 'GL02D_EXEC: branch code is required';
    END IF;
    IF coalesce(p_running_pattern, '') = '' THEN
        RAISE EXCEPTION 'ต้องกรอกรูปแบบการสร้างรหัส.';
    END IF;
    IF p_running_digit IS NULL OR p_running_digit < 1 THEN
        RAISE EXCEPTION 'ต้องกรอกจำนวนหลักที่จะใช้สร้างรหัส มากกว่าหรือเท่ากับ 1.';
    END IF;
    IF coalesce(trim(p_running_begin), '') !~ '^[0-9]{1,18}$' THEN
        RAISE EXCEPTION 'หมายเลขเริ่มต้นต้องเป็นตัวเลข (start number "%")', p_running_begin;
    END IF;
    v_no := trim(p_running_begin)::bigint;
    p_cust_code_from := coalesce(p_cust_code_from, '');
    p_cust_code_to := coalesce(p_cust_code_to, '');

    PERFORM GL02_DROP_HISTORY(p_branch_code, p_acc_year, p_acc_month, 2, p_cust_code_from, p_cust_code_to);

    FOR r IN
        SELECT S.CUST_CODE, max(C.CUST_NAME) AS CUST_NAME, sum(S.TOTAL_WT) AS WT, sum(S.TOTAL_AMT) AS AMT,
               sum(S.TOTAL_VAT) AS VAT, array_agg(S.ACC_NO ORDER BY S.ACC_NO) AS ACCS,
               array_agg(-S.TOTAL_AMT ORDER BY S.ACC_NO) AS AMTS, array_agg(S.TOTAL_WT ORDER BY S.ACC_NO) AS WTS
          FROM SL_SALES_SUMMARY S
          LEFT JOIN CS_CUSTOMER C ON C.CUST_CODE = S.CUST_CODE
         WHERE S.ACC_YEAR = p_acc_year AND S.ACC_MONTH = p_acc_month
           AND S.CUST_CODE >= p_cust_code_from AND S.CUST_CODE <= p_cust_code_to
           AND S.TOTAL_AMT <> 0
         GROUP BY S.CUST_CODE
         ORDER BY S.CUST_CODE
    LOOP
        v_ar := GL02_RECEIVABLE(r.CUST_CODE, p_acc_year);
        IF length(v_no::text) > p_running_digit THEN
            RAISE EXCEPTION 'เลขที่ % เกินจำนวนหลักที่กำหนด (% หลัก)', v_no, p_running_digit;
        END IF;
        v_trans := p_running_pattern || lpad(v_no::text, p_running_digit, '0');

        PERFORM GL02_AUTO_VOUCHER(p_branch_code, p_acc_year, p_acc_month, 2, v_trans, r.CUST_CODE,
                                  r.CUST_NAME, 'GL02D AUTOMATIC SALES JOURNAL',
                                  ARRAY[v_ar]::citext[] || r.ACCS, ARRAY[r.AMT] || r.AMTS,
                                  ARRAY[0::numeric] || r.WTS, p_user_id);

        INSERT INTO GL_SALES_JOURNAL_HISTORY (ACC_YEAR, ACC_MONTH, CUST_CODE, TRANS_NO, TOTAL_WT, TOTAL_AMT,
                                              TOTAL_VAT, RUNNING_PATTERN, RUNNING_DIGIT, RUNNING_BEGIN,
                                              BRANCH_CODE, BOOK_NO)
        VALUES (p_acc_year, p_acc_month, r.CUST_CODE, v_trans, r.WT, r.AMT, r.VAT,
                p_running_pattern, p_running_digit, trim(p_running_begin), p_branch_code, 2);
        v_no := v_no + 1;
    END LOOP;
END
$$;

-- GL02E: one voucher (general journal, book 7) per debit/credit note of the month, numbered with the
-- note's DOC_NO, in the user's branch. A debit note: DR the customer's receivable (GL10), CR the
-- note's revenue account (with the weight); a credit note the other way round. Each voucher is
-- recorded in GL_SALES_JOURNAL_HISTORY (a credit note's totals negative). Vouchers of an earlier run
-- for the month are replaced.
CREATE OR REPLACE FUNCTION GL02E_EXEC(
    p_acc_year  integer,
    p_acc_month integer,
    p_user_id   citext
) RETURNS void
LANGUAGE plpgsql SET search_path FROM CURRENT AS $$
DECLARE
    v_branch citext;
    v_sign   integer;
    v_ar     citext;
    r        record;
BEGIN
    PERFORM GL02_CHECK_OPEN(p_acc_year, p_acc_month);
    v_branch := GL02_USER_BRANCH(p_user_id);

    PERFORM GL02_DROP_HISTORY(v_branch, p_acc_year, p_acc_month, 7, NULL, NULL);

    FOR r IN
        SELECT N.DOC_NO, N.DN_CN_FLAG, N.CUST_CODE, C.CUST_NAME, N.ACC_NO, N.TOTAL_WT, N.TOTAL_AMT, N.TOTAL_VAT
          FROM SL_DEBIT_CREDIT_NOTE N
          LEFT JOIN CS_CUSTOMER C ON C.CUST_CODE = N.CUST_CODE
         WHERE N.ACC_YEAR = p_acc_year AND N.ACC_MONTH = p_acc_month AND N.TOTAL_AMT <> 0
         ORDER BY N.DOC_NO
    LOOP
        IF r.DN_CN_FLAG = 'D' THEN
            v_sign := 1;
        ELSIF r.DN_CN_FLAG = 'C' THEN
            v_sign := -1;
        ELSE
            RAISE EXCEPTION 'เอกสาร % : DN_CN_FLAG ต้องเป็น D หรือ C (is "%")', r.DOC_NO, r.DN_CN_FLAG;
        END IF;
        v_ar := GL02_RECEIVABLE(r.CUST_CODE, p_acc_year);

        PERFORM GL02_AUTO_VOUCHER(v_branch, p_acc_year, p_acc_month, 7, r.DOC_NO, r.CUST_CODE, r.CUST_NAME,
                                  CASE WHEN v_sign = 1 THEN 'GL02E DEBIT NOTE' ELSE 'GL02E CREDIT NOTE' END::citext,
                                  ARRAY[v_ar, r.ACC_NO]::citext[],
                                  ARRAY[v_sign * r.TOTAL_AMT, -v_sign * r.TOTAL_AMT]::numeric[],
                                  ARRAY[0, r.TOTAL_WT]::numeric[], p_user_id);

        INSERT INTO GL_SALES_JOURNAL_HISTORY (ACC_YEAR, ACC_MONTH, CUST_CODE, TRANS_NO, TOTAL_WT, TOTAL_AMT,
                                              TOTAL_VAT, RUNNING_PATTERN, RUNNING_DIGIT, RUNNING_BEGIN,
                                              BRANCH_CODE, BOOK_NO)
        VALUES (p_acc_year, p_acc_month, r.CUST_CODE, r.DOC_NO, v_sign * r.TOTAL_WT, v_sign * r.TOTAL_AMT,
                v_sign * r.TOTAL_VAT, NULL, NULL, NULL, v_branch, 7);
    END LOOP;
END
$$;

-- GL02F check: the rows that block the month's purchase journal, for each vendor with purchases in
-- the month: no account in PS_PURCHASE_MAPPING for the year (ACC_NO NULL), more than one, a mapped
-- account or a purchase account that is not a posting account of the year's chart. No row: the
-- month can be posted.
CREATE OR REPLACE FUNCTION GL02F_CHECK(
    p_acc_year  integer,
    p_acc_month integer,
    p_user_id   citext
) RETURNS TABLE (VCODE citext, VNAME citext, ACC_NO citext)
LANGUAGE plpgsql SET search_path FROM CURRENT AS $$
#variable_conflict use_column
BEGIN
    PERFORM GL02_CHECK_OPEN(p_acc_year, p_acc_month);
    RETURN QUERY
    WITH P AS (
        SELECT S.VCODE, S.ACC_NO
          FROM PS_PURCHASE_SUMMARY S
         WHERE S.ACC_YEAR = p_acc_year AND S.ACC_MONTH = p_acc_month AND S.TOTAL_AMT <> 0
    ), M AS (
        SELECT V.VCODE, nullif(trim(PM.ACC_NO), '')::citext AS ACC_NO,
               count(*) OVER (PARTITION BY V.VCODE) AS N
          FROM (SELECT DISTINCT P.VCODE FROM P) V
          LEFT JOIN (SELECT DISTINCT M1.VCODE, M1.ACC_NO FROM PS_PURCHASE_MAPPING M1
                      WHERE M1.YEAR = p_acc_year) PM ON PM.VCODE = V.VCODE
    ), BAD AS (
        SELECT M.VCODE, M.ACC_NO FROM M
         WHERE M.ACC_NO IS NULL OR M.N > 1
            OR NOT EXISTS (SELECT 1 FROM GL_CHART C
                            WHERE C.ACC_YEAR = p_acc_year AND C.ACC_NO = M.ACC_NO AND C.ACC_TYPE = '0')
        UNION
        SELECT P.VCODE, P.ACC_NO FROM P
         WHERE NOT EXISTS (SELECT 1 FROM GL_CHART C
                            WHERE C.ACC_YEAR = p_acc_year AND C.ACC_NO = P.ACC_NO AND C.ACC_TYPE = '0')
    )
    SELECT B.VCODE, coalesce(V.VNAME, (SELECT max(M2.VNAME) FROM PS_PURCHASE_MAPPING M2
                                        WHERE M2.YEAR = p_acc_year AND M2.VCODE = B.VCODE))::citext,
           B.ACC_NO
      FROM BAD B
      LEFT JOIN PS_VENDER V ON V.VCODE = B.VCODE
     ORDER BY 1, 3;
END
$$;

-- GL02F: one purchase voucher (book 1) per vendor with purchases in the month, in the user's branch,
-- numbered with the vendor code: DR each purchase account of the purchase rows with its amount, CR
-- the vendor's account (PS_PURCHASE_MAPPING, GL08) with the total. Refuses while GL02F_CHECK finds a
-- problem, and a vendor whose voucher already exists (the month was processed).
CREATE OR REPLACE FUNCTION GL02F_EXEC(
    p_acc_year  integer,
    p_acc_month integer,
    p_user_id   citext
) RETURNS void
LANGUAGE plpgsql SET search_path FROM CURRENT AS $$
DECLARE
    v_branch citext;
    r        record;
BEGIN
    PERFORM GL02_CHECK_OPEN(p_acc_year, p_acc_month);
    v_branch := GL02_USER_BRANCH(p_user_id);
    SELECT * INTO r FROM GL02F_CHECK(p_acc_year, p_acc_month, p_user_id) LIMIT 1;
    IF FOUND THEN
        RAISE EXCEPTION 'ข้อมูลไม่ถูกต้อง ไม่สามารถประมวลผลได้ (VCODE %, ACC_NO %)', r.VCODE, coalesce(r.ACC_NO, '-');
    END IF;

    FOR r IN
        SELECT S.VCODE, max(V.VNAME) AS VNAME, sum(S.TOTAL_AMT) AS AMT,
               array_agg(S.ACC_NO ORDER BY S.ACC_NO) AS ACCS, array_agg(S.TOTAL_AMT ORDER BY S.ACC_NO) AS AMTS,
               (SELECT max(M.ACC_NO) FROM PS_PURCHASE_MAPPING M
                 WHERE M.YEAR = p_acc_year AND M.VCODE = S.VCODE) AS AP
          FROM PS_PURCHASE_SUMMARY S
          LEFT JOIN PS_VENDER V ON V.VCODE = S.VCODE
         WHERE S.ACC_YEAR = p_acc_year AND S.ACC_MONTH = p_acc_month AND S.TOTAL_AMT <> 0
         GROUP BY S.VCODE
         ORDER BY S.VCODE
    LOOP
        PERFORM GL02_AUTO_VOUCHER(v_branch, p_acc_year, p_acc_month, 1, r.VCODE, r.VCODE, r.VNAME,
                                  'GL02F AUTOMATIC PURCHASE JOURNAL',
                                  r.ACCS || ARRAY[r.AP]::citext[], r.AMTS || ARRAY[-r.AMT],
                                  ARRAY[]::numeric[], p_user_id);
    END LOOP;
END
$$;

-- GL02EV: the month's inventory accounts with their amounts: the amount saved with GL02EV_SAVE for
-- the user's branch, else the inventory value (IV_INVENTORY_VALUE).
CREATE OR REPLACE FUNCTION GL02EV_EXEC(
    p_acc_year  integer,
    p_acc_month integer,
    p_user_id   citext
) RETURNS TABLE (ACC_NO citext, ACC_NAME citext, AMOUNT numeric)
LANGUAGE plpgsql SET search_path FROM CURRENT AS $$
#variable_conflict use_column
DECLARE
    v_branch citext;
BEGIN
    PERFORM GL02_CHECK_OPEN(p_acc_year, p_acc_month);
    v_branch := GL02_USER_BRANCH(p_user_id);
    RETURN QUERY
    SELECT A.ACC_NO, coalesce(C.ACC_NAME_THA, C.ACC_NAME_ENG)::citext, coalesce(E.AMOUNT, V.AMOUNT, 0)::numeric
      FROM (SELECT V1.ACC_NO FROM IV_INVENTORY_VALUE V1
             WHERE V1.ACC_YEAR = p_acc_year AND V1.ACC_MONTH = p_acc_month
            UNION
            SELECT E1.ACC_NO FROM GL_INVENTORY_EV E1
             WHERE E1.BRANCH_CODE = v_branch AND E1.BOOK_YEAR = p_acc_year AND E1.BOOK_MONTH = p_acc_month) A
      LEFT JOIN IV_INVENTORY_VALUE V
             ON V.ACC_YEAR = p_acc_year AND V.ACC_MONTH = p_acc_month AND V.ACC_NO = A.ACC_NO
      LEFT JOIN GL_INVENTORY_EV E
             ON E.BRANCH_CODE = v_branch AND E.BOOK_YEAR = p_acc_year AND E.BOOK_MONTH = p_acc_month
            AND E.ACC_NO = A.ACC_NO
      LEFT JOIN GL_CHART C ON C.ACC_YEAR = p_acc_year AND C.ACC_NO = A.ACC_NO
     ORDER BY A.ACC_NO;
END
$$;

-- GL02EV save: stores (replaces) one account's amount for the branch and month.
CREATE OR REPLACE FUNCTION GL02EV_SAVE(
    p_branch_code citext,
    p_book_year   integer,
    p_book_month  integer,
    p_acc_no      citext,
    p_amount      numeric,
    p_user_id     citext
) RETURNS void
LANGUAGE plpgsql SET search_path FROM CURRENT AS $$
BEGIN
    PERFORM GL02_CHECK_OPEN(p_book_year, p_book_month);
    IF coalesce(p_branch_code, '') = '' OR coalesce(trim(p_acc_no), '') = '' THEN
        RAISE EXCEPTION 'GL02EV_SAVE: branch code and account number are required';
    END IF;
    INSERT INTO GL_INVENTORY_EV (BRANCH_CODE, BOOK_YEAR, BOOK_MONTH, ACC_NO, AMOUNT, USER_ID, UPDATE_DATE)
    VALUES (p_branch_code, p_book_year, p_book_month, trim(p_acc_no), coalesce(p_amount, 0), p_user_id, localtimestamp)
    ON CONFLICT (BRANCH_CODE, BOOK_YEAR, BOOK_MONTH, ACC_NO) DO UPDATE
       SET AMOUNT = EXCLUDED.AMOUNT, USER_ID = EXCLUDED.USER_ID, UPDATE_DATE = EXCLUDED.UPDATE_DATE;
END
$$;
