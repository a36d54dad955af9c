-- Stands in for Microsoft SQL Server: the T-SQL built-ins that the program's statements use, in schema public.
-- Loaded by ./start (as role ixvolin, before 001_IXVOLIN/database/*.sql); re-runnable. Each object lists the
-- statements of 001_IXVOLIN/src that need it.

-- GETDATE(): the current date and time (SQL Server datetime has no time zone).
-- GLLOCK.vb:369/389/411, GL07A.vb:320/390/414, GL07C.vb:177, GL09B.vb:201, GL10.vb:135/150.
CREATE OR REPLACE FUNCTION public.getdate() RETURNS timestamp(3)
    LANGUAGE sql STABLE AS $$ SELECT statement_timestamp()::timestamp(3) $$;

-- LEN(x): the length without trailing blanks. GL03.vb:27, GL06.vb:23 (LEN(ACC_BRANCH_CODE) = 1).
CREATE OR REPLACE FUNCTION public.len(text) RETURNS integer
    LANGUAGE sql IMMUTABLE AS $$ SELECT length(rtrim($1, ' ')) $$;

-- a + b on strings: concatenation (NULL if either is NULL, as in SQL Server).
-- GL03.vb:27, GL06.vb:23 (ACC_BRANCH_CODE + ' - ' + BRANCH_CODE), GL02A.6.vb:382 (@PRIORTEXT + '%'),
-- GL07A.vb:508 (@ACC_NO + '-@1'). PostgreSQL prefers the string category for untyped operands, so
-- '...' + '...' and parameter + '...' take this operator, while numbers keep their own +.
DO $$
BEGIN
    IF NOT EXISTS (SELECT 1 FROM pg_operator
                   WHERE oprname = '+' AND oprleft = 'text'::regtype AND oprright = 'text'::regtype) THEN
        CREATE OPERATOR public.+ (LEFTARG = text, RIGHTARG = text, FUNCTION = textcat);
    END IF;
END $$;
