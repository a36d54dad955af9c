-- Journal entry (GL02A add / edit / delete a voucher).

-- 'Y' when the month is locked (GL_YEARMONTH_LOCK flag '*'), otherwise 'N'.
-- GL02A: select dbo.IS_YEARMONTH_LOCKED_GL(@BOOK_YEAR,@BOOK_MONTH) Locked
CREATE OR REPLACE FUNCTION IS_YEARMONTH_LOCKED_GL(book_year integer, book_month integer) RETURNS citext
LANGUAGE sql STABLE SET search_path FROM CURRENT AS $$
    SELECT CASE WHEN EXISTS (SELECT 1 FROM GL_YEARMONTH_LOCK L
                              WHERE L.LOCK_YEAR = $1 AND L.LOCK_MONTH = $2 AND L.GL_LOCK_FLAG = '*')
                THEN 'Y' ELSE 'N' END
$$;

-- Saves a voucher header in the caller's transaction.
-- 'A' adds it and refuses a number already used in that branch, period and book.
-- 'U' updates it and removes its lines: the form sends again every line it still has.
CREATE OR REPLACE FUNCTION GL02A_SAVE_HEADER(
    p_action      citext,
    p_branch_code citext,
    p_book_year   integer,
    p_book_month  integer,
    p_book_no     integer,
    p_trans_no    citext,
    p_book_date   citext,
    p_ref1        citext,
    p_ref2        date,
    p_desc1       citext,
    p_desc2       citext,
    p_desc3       citext,
    p_user_id     citext
) RETURNS void
LANGUAGE plpgsql SET search_path FROM CURRENT AS $$
BEGIN
    IF IS_YEARMONTH_LOCKED_GL(p_book_year, p_book_month) = 'Y' THEN
        RAISE EXCEPTION 'บัญชีเดือน/ปี นี้ถูก Lock แล้ว';
    END IF;
    IF coalesce(p_trans_no, '') = '' THEN
        RAISE EXCEPTION 'GL02A_SAVE_HEADER: TRANS_NO is required';
    END IF;

    IF p_action = 'A' THEN
        IF EXISTS (SELECT 1 FROM GL_JOURNAL_HEADER H
                    WHERE H.BRANCH_CODE = p_branch_code AND H.BOOK_YEAR = p_book_year
                      AND H.BOOK_MONTH = p_book_month AND H.BOOK_NO = p_book_no
                      AND H.TRANS_NO = p_trans_no) THEN
            RAISE EXCEPTION 'หมายเลข % นี้ ถูกใช้แล้ว', p_trans_no;
        END IF;
        INSERT INTO GL_JOURNAL_HEADER (BRANCH_CODE, BOOK_YEAR, BOOK_MONTH, BOOK_NO, TRANS_NO, BOOK_DATE,
                                       REF1, REF2, DESC1, DESC2, DESC3, USER_ID, UPDATE_DATE)
        VALUES (p_branch_code, p_book_year, p_book_month, p_book_no, p_trans_no, p_book_date,
                p_ref1, p_ref2, p_desc1, p_desc2, p_desc3, p_user_id, localtimestamp);

    ELSIF p_action = 'U' THEN
        UPDATE GL_JOURNAL_HEADER H
           SET BOOK_DATE = p_book_date, REF1 = p_ref1, REF2 = p_ref2,
               DESC1 = p_desc1, DESC2 = p_desc2, DESC3 = p_desc3,
               USER_ID = p_user_id, UPDATE_DATE = localtimestamp
         WHERE H.BRANCH_CODE = p_branch_code AND H.BOOK_YEAR = p_book_year
           AND H.BOOK_MONTH = p_book_month AND H.BOOK_NO = p_book_no
           AND H.TRANS_NO = p_trans_no;
        IF NOT FOUND THEN
            RAISE EXCEPTION 'ไม่พบ % นี้', p_trans_no;
        END IF;
        DELETE FROM GL_JOURNAL_ITEM I
         WHERE I.BRANCH_CODE = p_branch_code AND I.BOOK_YEAR = p_book_year
           AND I.BOOK_MONTH = p_book_month AND I.BOOK_NO = p_book_no
           AND I.TRANS_NO = p_trans_no;

    ELSE
        RAISE EXCEPTION 'GL02A_SAVE_HEADER: unknown action %', p_action;
    END IF;
END
$$;

-- Saves one voucher line (slot p_item_no) in the caller's transaction, after its header.
CREATE OR REPLACE FUNCTION GL02A_SAVE_ITEM(
    p_branch_code  citext,
    p_book_year    integer,
    p_book_month   integer,
    p_book_no      integer,
    p_trans_no     citext,
    p_book_date    citext,
    p_item_no      integer,
    p_acc_no       citext,
    p_sect_no      citext,
    p_debit_credit citext,
    p_weight       numeric,
    p_amount       numeric,
    p_user_id      citext
) RETURNS void
LANGUAGE plpgsql SET search_path FROM CURRENT AS $$
BEGIN
    IF NOT EXISTS (SELECT 1 FROM GL_JOURNAL_HEADER H
                    WHERE H.BRANCH_CODE = p_branch_code AND H.BOOK_YEAR = p_book_year
                      AND H.BOOK_MONTH = p_book_month AND H.BOOK_NO = p_book_no
                      AND H.TRANS_NO = p_trans_no) THEN
        RAISE EXCEPTION 'ไม่พบ % นี้', p_trans_no;
    END IF;
    IF p_debit_credit IS DISTINCT FROM '1' AND p_debit_credit IS DISTINCT FROM '2' THEN
        RAISE EXCEPTION 'GL02A_SAVE_ITEM: DEBIT_CREDIT must be 1 or 2 (line %)', p_item_no;
    END IF;
    INSERT INTO GL_JOURNAL_ITEM (BRANCH_CODE, BOOK_YEAR, BOOK_MONTH, BOOK_NO, TRANS_NO, ITEM_NO, BOOK_DATE,
                                 ACC_NO, SECT_NO, DEBIT_CREDIT, WEIGHT, AMOUNT, USER_ID, UPDATE_DATE)
    VALUES (p_branch_code, p_book_year, p_book_month, p_book_no, p_trans_no, p_item_no, p_book_date,
            p_acc_no, p_sect_no, p_debit_credit, p_weight, p_amount, p_user_id, localtimestamp);
END
$$;

-- Deletes a voucher: its lines and its header. Refuses a locked month or a missing voucher.
CREATE OR REPLACE FUNCTION GL02A_DELETE(
    p_branch_code citext,
    p_book_year   integer,
    p_book_month  integer,
    p_book_no     integer,
    p_trans_no    citext,
    p_user_id     citext
) RETURNS void
LANGUAGE plpgsql SET search_path FROM CURRENT AS $$
BEGIN
    IF IS_YEARMONTH_LOCKED_GL(p_book_year, p_book_month) = 'Y' THEN
        RAISE EXCEPTION 'บัญชีเดือน/ปี นี้ถูก Lock แล้ว';
    END IF;
    DELETE FROM GL_JOURNAL_ITEM I
     WHERE I.BRANCH_CODE = p_branch_code AND I.BOOK_YEAR = p_book_year
       AND I.BOOK_MONTH = p_book_month AND I.BOOK_NO = p_book_no
       AND I.TRANS_NO = p_trans_no;
    DELETE FROM GL_JOURNAL_HEADER H
     WHERE H.BRANCH_CODE = p_branch_code AND H.BOOK_YEAR = p_book_year
       AND H.BOOK_MONTH = p_book_month AND H.BOOK_NO = p_book_no
       AND H.TRANS_NO = p_trans_no;
    IF NOT FOUND THEN
        RAISE EXCEPTION 'ไม่พบ % นี้', p_trans_no;
    END IF;
END
$$;
