-- Period closing: the closing flag (CLOSE_FLAG_LOCK / CLOSE_FLAG_UNLOCK), month-end (GL03) and
-- year-end (GL06). GL03 and GL06 call lock, process and unlock in one client transaction; these
-- functions never commit or roll back, and refuse with RAISE EXCEPTION so that the client rolls back.
--
-- Balances: GL_CHART_DATA AC01..AC12 = debit minus credit of the month's journal lines (credit
-- negative, as AC00). Year-end: every account carries its closing balance (AC00 + AC01..AC12) into
-- next year's AC00; the user corrects an opening balance with GL06B / GL07C.

-- The closing flag per screen code: CLOSE_FLAG 'Y' while a closing process holds it.
CREATE TABLE IF NOT EXISTS GL_CLOSE_FLAG (
    SCREEN_CODE citext PRIMARY KEY,
    CLOSE_FLAG  citext,
    USER_ID     citext,
    UPDATE_DATE timestamp
);

-- Takes the flag: out_is_ok 'Y', or 'N' when another session holds it (its row is locked by a
-- running close) or it was left set (CLOSE_FLAG 'Y').
CREATE OR REPLACE FUNCTION CLOSE_FLAG_LOCK(
    p_screen_code citext,
    p_user_id     citext,
    INOUT out_is_ok citext DEFAULT NULL
)
LANGUAGE plpgsql SET search_path FROM CURRENT AS $$
DECLARE
    v_flag citext;
BEGIN
    -- (an INSERT .. ON CONFLICT would wait for the session holding the row)
    IF NOT EXISTS (SELECT 1 FROM GL_CLOSE_FLAG F WHERE F.SCREEN_CODE = p_screen_code) THEN
        INSERT INTO GL_CLOSE_FLAG (SCREEN_CODE) VALUES (p_screen_code) ON CONFLICT (SCREEN_CODE) DO NOTHING;
    END IF;
    SELECT F.CLOSE_FLAG INTO v_flag FROM GL_CLOSE_FLAG F WHERE F.SCREEN_CODE = p_screen_code
       FOR UPDATE SKIP LOCKED;
    IF NOT FOUND OR v_flag = 'Y' THEN
        out_is_ok := 'N';
        RETURN;
    END IF;
    UPDATE GL_CLOSE_FLAG
       SET CLOSE_FLAG = 'Y', USER_ID = p_user_id, UPDATE_DATE = localtimestamp
     WHERE SCREEN_CODE = p_screen_code;
    out_is_ok := 'Y';
END
$$;

-- Releases the flag: out_is_ok 'Y', or 'N' when this user does not hold it.
CREATE OR REPLACE FUNCTION CLOSE_FLAG_UNLOCK(
    p_screen_code citext,
    p_user_id     citext,
    INOUT out_is_ok citext DEFAULT NULL
)
LANGUAGE plpgsql SET search_path FROM CURRENT AS $$
DECLARE
    v_flag citext;
    v_user citext;
BEGIN
    SELECT F.CLOSE_FLAG, F.USER_ID INTO v_flag, v_user FROM GL_CLOSE_FLAG F
     WHERE F.SCREEN_CODE = p_screen_code
       FOR UPDATE SKIP LOCKED;
    IF NOT FOUND OR v_flag IS DISTINCT FROM 'Y' OR v_user IS DISTINCT FROM p_user_id THEN
        out_is_ok := 'N';
        RETURN;
    END IF;
    UPDATE GL_CLOSE_FLAG
       SET CLOSE_FLAG = NULL, USER_ID = p_user_id, UPDATE_DATE = localtimestamp
     WHERE SCREEN_CODE = p_screen_code;
    out_is_ok := 'Y';
END
$$;

-- Month-end: needs the previous month locked and this one open, every voucher of the month balanced
-- and every account used in the year's chart. Sets the month's column of GL_CHART_DATA (every row of
-- the branch and year; rows are added for accounts that have none) and locks the month.
CREATE OR REPLACE FUNCTION GL03_PROCESS_MONTHLY(
    p_branch_code citext,
    p_acc_year    integer,
    p_acc_month   integer,
    p_user_id     citext
) RETURNS void
LANGUAGE plpgsql SET search_path FROM CURRENT AS $$
DECLARE
    v_prev date;
    r      record;
BEGIN
    IF coalesce(p_branch_code, '') = '' THEN
        RAISE EXCEPTION 'GL03_PROCESS_MONTHLY: branch code is required';
    END IF;
    IF p_acc_year IS NULL OR p_acc_month IS NULL OR p_acc_month NOT BETWEEN 1 AND 12 THEN
        RAISE EXCEPTION 'เดือน/ปี ไม่ถูกต้อง (month %, year %)', p_acc_month, p_acc_year;
    END IF;
    IF IS_YEARMONTH_LOCKED_GL(p_acc_year, p_acc_month) = 'Y' THEN
        RAISE EXCEPTION 'เดือน % - ปี % มีการล็อคข้อมูลแล้ว (อาจจะมีการประมวลผลสิ้นเดือนแล้ว) ไม่สามารถประมวลผลเดือนนี้ได้',
            p_acc_month, p_acc_year;
    END IF;
    v_prev := make_date(p_acc_year, p_acc_month, 1) - 1;
    IF IS_YEARMONTH_LOCKED_GL(extract(year FROM v_prev)::integer, extract(month FROM v_prev)::integer) = 'N' THEN
        RAISE EXCEPTION 'เดือน % - ปี % ที่ผ่านมา ยังไม่มีการล็อคข้อมูล ไม่สามารถประมวลผลเดือนนี้ได้',
            extract(month FROM v_prev), extract(year FROM v_prev);
    END IF;

    SELECT I.BOOK_NO, I.TRANS_NO INTO r
      FROM GL_JOURNAL_ITEM I
     WHERE I.BRANCH_CODE = p_branch_code AND I.BOOK_YEAR = p_acc_year AND I.BOOK_MONTH = p_acc_month
     GROUP BY I.BOOK_NO, I.TRANS_NO
    HAVING sum(CASE I.DEBIT_CREDIT WHEN '1' THEN I.AMOUNT WHEN '2' THEN -I.AMOUNT END) IS DISTINCT FROM 0
     ORDER BY 1, 2 LIMIT 1;
    IF FOUND THEN
        RAISE EXCEPTION 'รายการ % สมุด % ยอดเดบิตไม่เท่ากับเครดิต ไม่สามารถประมวลผลได้', r.TRANS_NO, r.BOOK_NO;
    END IF;
    SELECT I.BOOK_NO, I.TRANS_NO, I.ACC_NO INTO r
      FROM GL_JOURNAL_ITEM I
     WHERE I.BRANCH_CODE = p_branch_code AND I.BOOK_YEAR = p_acc_year AND I.BOOK_MONTH = p_acc_month
       AND NOT EXISTS (SELECT 1 FROM GL_CHART C WHERE C.ACC_YEAR = p_acc_year AND C.ACC_NO = I.ACC_NO)
     ORDER BY 1, 2 LIMIT 1;
    IF FOUND THEN
        RAISE EXCEPTION 'ไม่พบ A/C No. % (รายการ % สมุด %) ในผังบัญชีปี %', r.ACC_NO, r.TRANS_NO, r.BOOK_NO, p_acc_year;
    END IF;

    INSERT INTO GL_CHART_DATA (BRANCH_CODE, ACC_YEAR, ACC_NO, USER_ID, UPDATE_DATE)
    SELECT DISTINCT p_branch_code, p_acc_year, I.ACC_NO, p_user_id, localtimestamp
      FROM GL_JOURNAL_ITEM I
     WHERE I.BRANCH_CODE = p_branch_code AND I.BOOK_YEAR = p_acc_year AND I.BOOK_MONTH = p_acc_month
    ON CONFLICT (BRANCH_CODE, ACC_YEAR, ACC_NO) DO NOTHING;

    EXECUTE format(
        'UPDATE GL_CHART_DATA D
            SET %1$I = coalesce((SELECT sum(CASE I.DEBIT_CREDIT WHEN ''1'' THEN I.AMOUNT WHEN ''2'' THEN -I.AMOUNT ELSE 0 END)
                                   FROM GL_JOURNAL_ITEM I
                                  WHERE I.BRANCH_CODE = D.BRANCH_CODE AND I.BOOK_YEAR = D.ACC_YEAR
                                    AND I.BOOK_MONTH = $3 AND I.ACC_NO = D.ACC_NO), 0),
                USER_ID = $4, UPDATE_DATE = localtimestamp
          WHERE D.BRANCH_CODE = $1 AND D.ACC_YEAR = $2',
        'ac' || lpad(p_acc_month::text, 2, '0'))
    USING p_branch_code, p_acc_year, p_acc_month, p_user_id;

    INSERT INTO GL_YEARMONTH_LOCK (LOCK_YEAR, LOCK_MONTH, GL_LOCK_FLAG, USER_ID, UPDATE_DATE)
    VALUES (p_acc_year, p_acc_month, '*', p_user_id, localtimestamp)
    ON CONFLICT (LOCK_YEAR, LOCK_MONTH) DO UPDATE
       SET GL_LOCK_FLAG = '*', USER_ID = EXCLUDED.USER_ID, UPDATE_DATE = EXCLUDED.UPDATE_DATE;
END
$$;

-- Year-end (month 12, November and December locked): copies the year's chart to next year (accounts
-- already there are kept) and sets next year's AC00 of every account of the year's chart for the
-- branch to its closing balance (rows are added where missing; their months are left as they are).
CREATE OR REPLACE FUNCTION GL06_PROCESS_YEARLY(
    p_branch_code citext,
    p_acc_year    integer,
    p_acc_month   integer,
    p_user_id     citext
) RETURNS void
LANGUAGE plpgsql SET search_path FROM CURRENT AS $$
BEGIN
    IF coalesce(p_branch_code, '') = '' THEN
        RAISE EXCEPTION 'GL06_PROCESS_YEARLY: branch code is required';
    END IF;
    IF p_acc_year IS NULL OR p_acc_month IS DISTINCT FROM 12 THEN
        RAISE EXCEPTION 'โปรดเลือก เดือน/ปี สำหรับแฟ้มใช้งาน เป็นเดือน 12 และปีที่ต้องการประมวลผล';
    END IF;
    IF IS_YEARMONTH_LOCKED_GL(p_acc_year, 11) = 'N' OR IS_YEARMONTH_LOCKED_GL(p_acc_year, 12) = 'N' THEN
        RAISE EXCEPTION 'เดือน 11 และ 12 - ปี % ยังไม่มีการล็อคข้อมูล ไม่สามารถประมวลผลสิ้นปีนี้ได้', p_acc_year;
    END IF;
    IF NOT EXISTS (SELECT 1 FROM GL_CHART C WHERE C.ACC_YEAR = p_acc_year) THEN
        RAISE EXCEPTION 'ไม่พบผังบัญชีปี % (GL_CHART on % was not found)', p_acc_year, p_acc_year;
    END IF;

    INSERT INTO GL_CHART (ACC_YEAR, ACC_NO, ACC_NAME_THA, ACC_NAME_ENG, ACC_TYPE, ACC_BALANCE, ACC_LEVEL,
                          ACC_SUMMARY, ACC_DESC1, ACC_DESC2, USER_ID, UPDATE_DATE)
    SELECT p_acc_year + 1, C.ACC_NO, C.ACC_NAME_THA, C.ACC_NAME_ENG, C.ACC_TYPE, C.ACC_BALANCE, C.ACC_LEVEL,
           C.ACC_SUMMARY, C.ACC_DESC1, C.ACC_DESC2, p_user_id, localtimestamp
      FROM GL_CHART C
     WHERE C.ACC_YEAR = p_acc_year
    ON CONFLICT (ACC_YEAR, ACC_NO) DO NOTHING;

    INSERT INTO GL_CHART_DATA (BRANCH_CODE, ACC_YEAR, ACC_NO, AC00, USER_ID, UPDATE_DATE)
    SELECT p_branch_code, p_acc_year + 1, C.ACC_NO,
           coalesce(D.AC00 + D.AC01 + D.AC02 + D.AC03 + D.AC04 + D.AC05 + D.AC06
                    + D.AC07 + D.AC08 + D.AC09 + D.AC10 + D.AC11 + D.AC12, 0),
           p_user_id, localtimestamp
      FROM GL_CHART C
      LEFT JOIN GL_CHART_DATA D
             ON D.BRANCH_CODE = p_branch_code AND D.ACC_YEAR = C.ACC_YEAR AND D.ACC_NO = C.ACC_NO
     WHERE C.ACC_YEAR = p_acc_year
    ON CONFLICT (BRANCH_CODE, ACC_YEAR, ACC_NO) DO UPDATE
       SET AC00 = EXCLUDED.AC00, USER_ID = EXCLUDED.USER_ID, UPDATE_DATE = EXCLUDED.UPDATE_DATE;
END
$$;
