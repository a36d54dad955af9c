-- Master-data routines: the working period kept in GL_LOV_MASTER (GL00, MainMenu).

-- The stored working month (SYSDATA / CURRENT_MONTH), as an integer 1..12; NULL when none is stored.
CREATE OR REPLACE FUNCTION GET_CURRENT_MONTH() RETURNS integer
LANGUAGE sql STABLE SET search_path FROM CURRENT AS $$
    SELECT trim(ITEM_VALUE)::integer
      FROM GL_LOV_MASTER
     WHERE TYPE = 'SYSDATA' AND SUBTYPE IS NULL AND ITEM_NAME = 'CURRENT_MONTH'
$$;

-- The stored working year (SYSDATA / CURRENT_YEAR), Gregorian; NULL when none is stored.
CREATE OR REPLACE FUNCTION GET_CURRENT_YEAR() RETURNS integer
LANGUAGE sql STABLE SET search_path FROM CURRENT AS $$
    SELECT trim(ITEM_VALUE)::integer
      FROM GL_LOV_MASTER
     WHERE TYPE = 'SYSDATA' AND SUBTYPE IS NULL AND ITEM_NAME = 'CURRENT_YEAR'
$$;

-- Stores one value under (type, subtype, item name): updates the row, or adds it when missing.
-- GL00 sends ('SYSDATA', NULL, 'CURRENT_MONTH' / 'CURRENT_YEAR', value, user).
CREATE OR REPLACE FUNCTION UPDATE_GL_LOV_MASTER(
    p_type       citext,
    p_subtype    citext,
    p_item_name  citext,
    p_item_value citext,
    p_user_id    citext
) RETURNS void
LANGUAGE plpgsql SET search_path FROM CURRENT AS $$
BEGIN
    IF coalesce(p_type, '') = '' OR coalesce(p_item_name, '') = '' THEN
        RAISE EXCEPTION 'UPDATE_GL_LOV_MASTER: type and item name are required';
    END IF;
    UPDATE GL_LOV_MASTER
       SET ITEM_VALUE = p_item_value, USER_ID = p_user_id, UPDATE_DATE = localtimestamp
     WHERE TYPE = p_type AND SUBTYPE IS NOT DISTINCT FROM p_subtype AND ITEM_NAME = p_item_name;
    IF NOT FOUND THEN
        INSERT INTO GL_LOV_MASTER (TYPE, SUBTYPE, ITEM_NAME, ITEM_VALUE, USER_ID, UPDATE_DATE)
        VALUES (p_type, p_subtype, p_item_name, p_item_value, p_user_id, localtimestamp);
    END IF;
END
$$;
