-- Report procedures GL05A_SELECT .. GL05F_SELECT (trial balance and statements).
-- Callers: GL17A-F (by name in both account databases), GL18A-F (connected database), and the
-- GL05A-F monthly reports, all with (@BMONTH, @EMONTH, @YEAR, @BRANCH_CODE). GL17/GL18 call them once
-- per month with BMONTH = EMONTH and copy every row into the work table GL05A .. GL05F.
--
-- Parameters: bmonth, emonth = first and last month of the period (1..12, sent as "1" or "01";
-- 0, which the forms send for an empty month box, means "before month 1": an empty period);
-- year = Gregorian year; branch_code = 'M' or 'E' for that branch's rows, NULL/'' for every branch
-- held in this database, 'A' (ALL) for both account databases (LORROZA_ACCOUNT and LORROZA_ACCOUNT_EV).
--
-- Where the figures come from:
-- * AC00 of GL_CHART_DATA: the amount brought forward into the year (debit positive, credit
--   negative): every account's closing balance of the year before, set by the year-end close
--   (GL06_PROCESS_YEARLY, 35_closing.sql), and the only balance the screens keep by hand (GL06B, GL07C).
-- * Every movement of the year (the period's debits and credits and those of the months before it)
--   comes from GL_JOURNAL_ITEM of the saved vouchers (items with their GL_JOURNAL_HEADER; a voucher
--   can only be saved balanced). Reason: a trial balance needs debits and credits apart, and
--   GL_CHART_DATA keeps one figure per month; and the monthly reports run on the open working
--   month, before month-end processing (GL03) has summed it into AC01..AC12 and locked it. For a
--   processed month the two sources agree: GL03_PROCESS_MONTHLY (35_closing.sql) stores the month's
--   journal net (debit positive, credit negative) in ACmm. AC__ and ACZZ are not read.
-- * Accounts and lines: GL_CHART of the year. ACC_TYPE '0' posting, '1' main, '2' head, '3' total;
--   ACC_BALANCE '1' debit / '2' credit (posting accounts only); ACC_LEVEL 1..5. ACC_SUMMARY is not
--   used: GL07A keeps its box hidden, so no screen gives it a value.

-- Figures per account for one year, branch and period, from AC00 and the journal:
-- open_amt = AC00; pre_net = net (debit - credit) of months 1 .. bmonth-1;
-- cur_dr/cur_cr = debits/credits of months bmonth .. emonth; ytd_dr/ytd_cr = debits/credits of
-- months 1 .. emonth. One row per account having a GL_CHART_DATA row or a journal line.
-- Its body names the other schema's GL05_FIGURES, which the first schema loaded does not hold yet.
SET check_function_bodies = off;
CREATE OR REPLACE FUNCTION GL05_FIGURES(p_year integer, p_bmonth integer, p_emonth integer, p_branch citext)
RETURNS TABLE (acc_no citext, open_amt numeric, pre_net numeric, cur_dr numeric, cur_cr numeric,
               ytd_dr numeric, ytd_cr numeric)
LANGUAGE sql STABLE SET search_path FROM CURRENT AS $$
    WITH D AS (
        SELECT CD.ACC_NO, sum(CD.AC00) AS AC00
          FROM GL_CHART_DATA CD
         WHERE CD.ACC_YEAR = p_year
           AND (coalesce(p_branch, '') IN ('', 'A') OR CD.BRANCH_CODE = p_branch)
         GROUP BY CD.ACC_NO
    ), J AS (
        SELECT I.ACC_NO,
               sum(CASE WHEN I.BOOK_MONTH < p_bmonth AND I.DEBIT_CREDIT = '1' THEN I.AMOUNT
                        WHEN I.BOOK_MONTH < p_bmonth AND I.DEBIT_CREDIT = '2' THEN -I.AMOUNT END) AS PRE_NET,
               sum(CASE WHEN I.BOOK_MONTH BETWEEN p_bmonth AND p_emonth AND I.DEBIT_CREDIT = '1' THEN I.AMOUNT END) AS CUR_DR,
               sum(CASE WHEN I.BOOK_MONTH BETWEEN p_bmonth AND p_emonth AND I.DEBIT_CREDIT = '2' THEN I.AMOUNT END) AS CUR_CR,
               sum(CASE WHEN I.BOOK_MONTH <= p_emonth AND I.DEBIT_CREDIT = '1' THEN I.AMOUNT END) AS YTD_DR,
               sum(CASE WHEN I.BOOK_MONTH <= p_emonth AND I.DEBIT_CREDIT = '2' THEN I.AMOUNT END) AS YTD_CR
          FROM GL_JOURNAL_ITEM I
          JOIN GL_JOURNAL_HEADER H
            ON H.BRANCH_CODE = I.BRANCH_CODE AND H.BOOK_YEAR = I.BOOK_YEAR AND H.BOOK_MONTH = I.BOOK_MONTH
           AND H.BOOK_NO = I.BOOK_NO AND H.TRANS_NO = I.TRANS_NO
         WHERE I.BOOK_YEAR = p_year
           AND (coalesce(p_branch, '') IN ('', 'A') OR I.BRANCH_CODE = p_branch)
         GROUP BY I.ACC_NO
    ), F AS (
        SELECT coalesce(D.ACC_NO, J.ACC_NO) AS ACC_NO,
               coalesce(D.AC00, 0.00) AS OPEN_AMT, coalesce(J.PRE_NET, 0.00) AS PRE_NET, coalesce(J.CUR_DR, 0.00) AS CUR_DR,
               coalesce(J.CUR_CR, 0.00) AS CUR_CR, coalesce(J.YTD_DR, 0.00) AS YTD_DR, coalesce(J.YTD_CR, 0.00) AS YTD_CR
          FROM D FULL JOIN J ON J.ACC_NO = D.ACC_NO
        -- Branch A (ALL): the other account database's figures too (on SQL Server LORROZA_ACCOUNT_EV.dbo...).
        UNION ALL SELECT * FROM lorroza_account_ev.GL05_FIGURES(p_year, p_bmonth, p_emonth, '')
         WHERE p_branch = 'A' AND current_schema() = 'lorroza_account'
        UNION ALL SELECT * FROM lorroza_account.GL05_FIGURES(p_year, p_bmonth, p_emonth, '')
         WHERE p_branch = 'A' AND current_schema() = 'lorroza_account_ev'
    )
    SELECT F.ACC_NO, sum(F.OPEN_AMT), sum(F.PRE_NET), sum(F.CUR_DR), sum(F.CUR_CR), sum(F.YTD_DR), sum(F.YTD_CR)
      FROM F GROUP BY F.ACC_NO
$$;
RESET check_function_bodies;

-- Trial balance: one row per posting account (ACC_TYPE '0') of GL_CHART for the year, by ACC_NO.
--   BEGIN_AMT   balance before the period: AC00 + net of months 1 .. bmonth-1 (debit +, credit -)
--   CUR_DR_AMT  debits of the period bmonth .. emonth;  CUR_CR_AMT  its credits
--   IN_DR_AMT   debits of the year to date, months 1 .. emonth;  IN_CR_AMT  its credits
--   BAL_DR_AMT  closing balance BEGIN_AMT + CUR_DR_AMT - CUR_CR_AMT when on the debit side, else 0
--   BAL_CR_AMT  that closing balance, as a positive amount, when on the credit side, else 0
-- So BEGIN + CUR_DR - CUR_CR = BAL_DR - BAL_CR, and AC00 + IN_DR - IN_CR = the same closing balance.
CREATE OR REPLACE FUNCTION GL05A_SELECT(bmonth integer, emonth integer, year integer, branch_code citext)
RETURNS TABLE (acc_no citext, acc_name_tha citext, acc_name_eng citext, begin_amt numeric,
               cur_dr_amt numeric, cur_cr_amt numeric, in_dr_amt numeric, in_cr_amt numeric,
               bal_dr_amt numeric, bal_cr_amt numeric)
LANGUAGE sql STABLE SET search_path FROM CURRENT AS $$
    SELECT T.ACC_NO, T.ACC_NAME_THA, T.ACC_NAME_ENG, T.BEGIN_AMT, T.CUR_DR, T.CUR_CR, T.YTD_DR, T.YTD_CR,
           greatest(T.BEGIN_AMT + T.CUR_DR - T.CUR_CR, 0.00),
           greatest(-(T.BEGIN_AMT + T.CUR_DR - T.CUR_CR), 0.00)
      FROM (SELECT C.ACC_NO, C.ACC_NAME_THA, C.ACC_NAME_ENG,
                   coalesce(F.OPEN_AMT, 0.00) + coalesce(F.PRE_NET, 0.00) AS BEGIN_AMT,
                   coalesce(F.CUR_DR, 0.00) AS CUR_DR, coalesce(F.CUR_CR, 0.00) AS CUR_CR,
                   coalesce(F.YTD_DR, 0.00) AS YTD_DR, coalesce(F.YTD_CR, 0.00) AS YTD_CR
              FROM GL_CHART C
              LEFT JOIN GL05_FIGURES($3, $1, $2, $4) F ON F.ACC_NO = C.ACC_NO
             WHERE C.ACC_YEAR = $3 AND C.ACC_TYPE = '0') T
     ORDER BY T.ACC_NO
$$;

-- Statement lines for GL05B .. GL05F: the lines of GL_CHART of the year whose account number starts
-- with one of the digits of a part (p_parts, one string of first digits per part), in ACC_NO order,
-- part after part. The first digit is the chart's grouping: 1 assets, 2 liabilities, 3 owners'
-- equity (with the retained earnings), 4 revenue, 5 cost of production, 6 selling and
-- administrative expenses, 7 other income and expenses (e.g. interest, income tax).
--   ACC_NO, ACC_NAME_THA, ACC_NAME_ENG, ACC_TYPE  the chart line as it is (the layout prints heads,
--                posting lines and totals by ACC_TYPE)
--   THIS_COL1   the period's movement, months bmonth .. emonth of year
--   THIS_COL2   the balance at the end of month emonth: AC00 + months 1 .. emonth (for revenue and
--               expense accounts too: GL06 carries their balance forward like any other)
--   PREV_COL1, PREV_COL2  the same for the same months of year - 1
-- Signs: a posting line is shown on its own side (ACC_BALANCE '2' credit: credit - debit, else
-- debit - credit), so each line is positive when normal. A total line (ACC_TYPE '3') of level L
-- closes the innermost open main/head line (ACC_TYPE '1'/'2') of level <= L (deeper heads left open
-- are closed with it; a head closes the earlier open heads of its own or a deeper level) and sums the
-- posting lines under it; with no open head it sums the whole part so far (e.g. net profit, total
-- liabilities and equity). A total is shown on the side of the first posting line it covers, so an
-- account of the other side (accumulated depreciation under fixed assets, expenses under revenue)
-- is subtracted. Main/head lines carry no amounts (NULL).
-- p_profit_part: the part that holds the computed line "net profit (loss)" of the revenue and
-- expense accounts (first digit 4..7), which no closing moves into an equity account (GL06 carries
-- each account's own balance forward). The line stands right after the part's last posting account
-- (in the balance sheet and the retained earnings statement: the last owners' equity account), else
-- after the part's first line, inside its groups and totals; its ACC_NO is that account number +
-- '-PL' (a part without chart lines: its last digit + '-PL'). ACC_TYPE '0', credit side (profit
-- positive).
CREATE OR REPLACE FUNCTION GL05_STATEMENT(p_year integer, p_bmonth integer, p_emonth integer,
                                          p_branch citext, p_parts citext[], p_profit_part integer)
RETURNS TABLE (acc_no citext, acc_name_tha citext, acc_name_eng citext, acc_type citext,
               this_col1 numeric, this_col2 numeric, prev_col1 numeric, prev_col2 numeric)
LANGUAGE plpgsql STABLE SET search_path FROM CURRENT AS $$
#variable_conflict use_column
DECLARE
    r         record;
    part      integer;
    last_post citext;
    lvl       integer;
    sgn       integer;
    n         integer;
    i         integer;
    profit    numeric[];
    -- open groups (stack): level, side, and the debit - credit sums of the four columns
    g_lvl     integer[];
    g_sgn     integer[];
    g_t1      numeric[];
    g_t2      numeric[];
    g_p1      numeric[];
    g_p2      numeric[];
    -- the whole part so far
    a_sgn     integer;
    a_v       numeric[];
BEGIN
    -- Net profit (debit - credit, so a profit is negative here) of the revenue/expense accounts.
    SELECT ARRAY[coalesce(sum(F.CUR_DR - F.CUR_CR), 0.00), coalesce(sum(F.OPEN_AMT + F.YTD_DR - F.YTD_CR), 0.00),
                 coalesce(sum(P.CUR_DR - P.CUR_CR), 0.00), coalesce(sum(P.OPEN_AMT + P.YTD_DR - P.YTD_CR), 0.00)]
      INTO profit
      FROM GL_CHART C
      LEFT JOIN GL05_FIGURES(p_year, p_bmonth, p_emonth, p_branch) F ON F.ACC_NO = C.ACC_NO
      LEFT JOIN GL05_FIGURES(p_year - 1, p_bmonth, p_emonth, p_branch) P ON P.ACC_NO = C.ACC_NO
     WHERE C.ACC_YEAR = p_year AND C.ACC_TYPE = '0' AND left(C.ACC_NO, 1) IN ('4', '5', '6', '7');

    FOR part IN 1 .. coalesce(array_length(p_parts, 1), 0) LOOP
        g_lvl := '{}'; g_sgn := '{}'; g_t1 := '{}'; g_t2 := '{}'; g_p1 := '{}'; g_p2 := '{}';
        a_sgn := NULL;
        a_v := ARRAY[0.00, 0.00, 0.00, 0.00];
        SELECT coalesce(max(C.ACC_NO) FILTER (WHERE C.ACC_TYPE = '0'), min(C.ACC_NO), right(p_parts[part], 1))
          INTO last_post
          FROM GL_CHART C
         WHERE C.ACC_YEAR = p_year AND strpos(p_parts[part], left(C.ACC_NO, 1)) > 0;

        -- the part's chart lines and, in the profit part, the net profit line after last_post
        FOR r IN
            SELECT L.* FROM (
                SELECT C.ACC_NO AS accno, C.ACC_NAME_THA AS name_tha, C.ACC_NAME_ENG AS name_eng,
                       C.ACC_TYPE AS typ, CASE WHEN C.ACC_BALANCE = '2' THEN -1 ELSE 1 END AS side, C.ACC_LEVEL AS lv,
                       ARRAY[coalesce(F.CUR_DR - F.CUR_CR, 0.00), coalesce(F.OPEN_AMT + F.YTD_DR - F.YTD_CR, 0.00),
                             coalesce(P.CUR_DR - P.CUR_CR, 0.00), coalesce(P.OPEN_AMT + P.YTD_DR - P.YTD_CR, 0.00)] AS net,
                       C.ACC_NO AS after, 0 AS ord
                  FROM GL_CHART C
                  LEFT JOIN GL05_FIGURES(p_year, p_bmonth, p_emonth, p_branch) F ON F.ACC_NO = C.ACC_NO
                  LEFT JOIN GL05_FIGURES(p_year - 1, p_bmonth, p_emonth, p_branch) P ON P.ACC_NO = C.ACC_NO
                 WHERE C.ACC_YEAR = p_year AND strpos(p_parts[part], left(C.ACC_NO, 1)) > 0
                UNION ALL
                SELECT last_post || '-PL', 'กำไร (ขาดทุน) สุทธิ', 'Net profit (loss)', '0', -1, NULL, profit, last_post, 1
                 WHERE p_profit_part = part) L
             ORDER BY L.after, L.ord
        LOOP
            lvl := CASE WHEN trim(r.lv) ~ '^[0-9]+$' THEN trim(r.lv)::integer ELSE 1 END;
            acc_no := r.accno; acc_name_tha := r.name_tha; acc_name_eng := r.name_eng; acc_type := r.typ;
            n := coalesce(array_length(g_lvl, 1), 0);

            IF r.typ = '0' THEN
                this_col1 := r.net[1] * r.side; this_col2 := r.net[2] * r.side;
                prev_col1 := r.net[3] * r.side; prev_col2 := r.net[4] * r.side;
                RETURN NEXT;
                -- a posting line (and the profit line) counts in every open group and in the part
                FOR i IN 1 .. n LOOP
                    g_sgn[i] := coalesce(g_sgn[i], r.side);
                    g_t1[i] := g_t1[i] + r.net[1]; g_t2[i] := g_t2[i] + r.net[2];
                    g_p1[i] := g_p1[i] + r.net[3]; g_p2[i] := g_p2[i] + r.net[4];
                END LOOP;
                a_sgn := coalesce(a_sgn, r.side);
                a_v := ARRAY[a_v[1] + r.net[1], a_v[2] + r.net[2], a_v[3] + r.net[3], a_v[4] + r.net[4]];
            ELSIF r.typ = '3' THEN
                -- groups deeper than this total are closed with it
                WHILE n > 0 AND g_lvl[n] > lvl LOOP
                    n := n - 1;
                END LOOP;
                IF n > 0 THEN
                    sgn := coalesce(g_sgn[n], 1);
                    this_col1 := g_t1[n] * sgn; this_col2 := g_t2[n] * sgn;
                    prev_col1 := g_p1[n] * sgn; prev_col2 := g_p2[n] * sgn;
                    n := n - 1;
                ELSE
                    sgn := coalesce(a_sgn, 1);
                    this_col1 := a_v[1] * sgn; this_col2 := a_v[2] * sgn;
                    prev_col1 := a_v[3] * sgn; prev_col2 := a_v[4] * sgn;
                END IF;
                RETURN NEXT;
            ELSE
                -- main/head line: closes open groups of its level or deeper, opens its own
                WHILE n > 0 AND g_lvl[n] >= lvl LOOP
                    n := n - 1;
                END LOOP;
                this_col1 := NULL; this_col2 := NULL; prev_col1 := NULL; prev_col2 := NULL;
                RETURN NEXT;
                g_lvl := g_lvl[1:n] || lvl; g_sgn := g_sgn[1:n] || NULL::integer;
                g_t1 := g_t1[1:n] || 0.00; g_t2 := g_t2[1:n] || 0.00;
                g_p1 := g_p1[1:n] || 0.00; g_p2 := g_p2[1:n] || 0.00;
                n := n + 1;
            END IF;
            g_lvl := g_lvl[1:n]; g_sgn := g_sgn[1:n];
            g_t1 := g_t1[1:n]; g_t2 := g_t2[1:n]; g_p1 := g_p1[1:n]; g_p2 := g_p2[1:n];
        END LOOP;
    END LOOP;
END
$$;

-- Balance sheet: part 1 assets (1), part 2 liabilities and owners' equity (2, 3) with the net
-- profit (loss) of the revenue/expense accounts. THIS_COL2/PREV_COL2 are the balances at the end of
-- emonth (this year / last year); THIS_COL1/PREV_COL1 the movements of the period.
CREATE OR REPLACE FUNCTION GL05B_SELECT(bmonth integer, emonth integer, year integer, branch_code citext)
RETURNS TABLE (acc_no citext, acc_name_tha citext, acc_name_eng citext, acc_type citext,
               this_col1 numeric, this_col2 numeric, prev_col1 numeric, prev_col2 numeric)
LANGUAGE sql STABLE SET search_path FROM CURRENT AS $$
    SELECT * FROM GL05_STATEMENT($3, $1, $2, $4, ARRAY['1', '23']::citext[], 2)
$$;

-- Income statement: revenue, cost of production, selling and administrative expenses, other
-- income and expenses (4..7) as one part; the chart's closing total line gives the net profit.
-- THIS_COL1/PREV_COL1 the period (this year / last year), THIS_COL2/PREV_COL2 the balance at the
-- end of emonth (AC00 + the year to date).
CREATE OR REPLACE FUNCTION GL05C_SELECT(bmonth integer, emonth integer, year integer, branch_code citext)
RETURNS TABLE (acc_no citext, acc_name_tha citext, acc_name_eng citext, acc_type citext,
               this_col1 numeric, this_col2 numeric, prev_col1 numeric, prev_col2 numeric)
LANGUAGE sql STABLE SET search_path FROM CURRENT AS $$
    SELECT * FROM GL05_STATEMENT($3, $1, $2, $4, ARRAY['4567']::citext[], 0)
$$;

-- Cost of production statement: the cost of production accounts (5). Columns as GL05C.
CREATE OR REPLACE FUNCTION GL05D_SELECT(bmonth integer, emonth integer, year integer, branch_code citext)
RETURNS TABLE (acc_no citext, acc_name_tha citext, acc_name_eng citext, acc_type citext,
               this_col1 numeric, this_col2 numeric, prev_col1 numeric, prev_col2 numeric)
LANGUAGE sql STABLE SET search_path FROM CURRENT AS $$
    SELECT * FROM GL05_STATEMENT($3, $1, $2, $4, ARRAY['5']::citext[], 0)
$$;

-- Selling and administrative expenses statement: the accounts of 6. Columns as GL05C.
CREATE OR REPLACE FUNCTION GL05E_SELECT(bmonth integer, emonth integer, year integer, branch_code citext)
RETURNS TABLE (acc_no citext, acc_name_tha citext, acc_name_eng citext, acc_type citext,
               this_col1 numeric, this_col2 numeric, prev_col1 numeric, prev_col2 numeric)
LANGUAGE sql STABLE SET search_path FROM CURRENT AS $$
    SELECT * FROM GL05_STATEMENT($3, $1, $2, $4, ARRAY['6']::citext[], 0)
$$;

-- Retained earnings statement: the owners' equity lines (3) and the net profit (loss) of the
-- revenue/expense accounts. THIS_COL1 = the period's change (the period's profit on its line), THIS_COL2
-- = the balance at the end of emonth (the profit line: AC00 + the year to date); the balance brought
-- forward of a line is THIS_COL2 - THIS_COL1. PREV_* the same for last year.
CREATE OR REPLACE FUNCTION GL05F_SELECT(bmonth integer, emonth integer, year integer, branch_code citext)
RETURNS TABLE (acc_no citext, acc_name_tha citext, acc_name_eng citext, acc_type citext,
               this_col1 numeric, this_col2 numeric, prev_col1 numeric, prev_col2 numeric)
LANGUAGE sql STABLE SET search_path FROM CURRENT AS $$
    SELECT * FROM GL05_STATEMENT($3, $1, $2, $4, ARRAY['3']::citext[], 1)
$$;
