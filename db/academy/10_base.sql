-- Academy model, part 1: usage log, members and groups, always-exam subjects, regular-exam subjects,
-- job series, and the generic delete. No schema names: it runs with search_path set to the academy's schema.
-- Output columns are quoted in the code's own spelling (parameters often share the lower-case name).

CREATE TABLE IF NOT EXISTS tb_users_usage (
    idx        serial PRIMARY KEY,
    userid     text NOT NULL DEFAULT '',
    workdiv    text NOT NULL DEFAULT '',   -- WorkingLogDiv name as sent: Show, Run, Insert, Update, Delete
    userwork   text NOT NULL DEFAULT '',
    workmemo   text NOT NULL DEFAULT '',
    membercode text NOT NULL DEFAULT '',
    regdate    timestamp NOT NULL DEFAULT now()
);

CREATE TABLE IF NOT EXISTS tb_member_group (
    groupidx  serial PRIMARY KEY,
    groupname text NOT NULL,
    regdate   timestamp NOT NULL DEFAULT now()
);

CREATE SEQUENCE IF NOT EXISTS tb_member_code_seq;   -- member codes are never handed out twice

CREATE TABLE IF NOT EXISTS tb_member (
    membercode   text PRIMARY KEY,
    membername   text NOT NULL,
    membermobile text NOT NULL DEFAULT '',
    membersex    text NOT NULL DEFAULT '',
    membergroup  integer NOT NULL DEFAULT 0,   -- GroupIdx, 0 = no group
    mobiletf     boolean NOT NULL DEFAULT false,
    memo         text NOT NULL DEFAULT '',
    regdate      timestamp NOT NULL DEFAULT now()
);

CREATE TABLE IF NOT EXISTS tb_caldatia_subject (
    subjectidx  serial PRIMARY KEY,
    subjectname text NOT NULL,
    scoretf     boolean NOT NULL DEFAULT false,
    regdate     timestamp NOT NULL DEFAULT now()
);

CREATE TABLE IF NOT EXISTS tb_regular_example_subject (
    subjectidx  serial PRIMARY KEY,
    subjectname text NOT NULL,
    subjectcode text NOT NULL,                  -- 2 digits
    exampletype integer NOT NULL DEFAULT 0,     -- 0 경찰(일반공채), 1 경찰(경행경채), 2 공무원
    scoretf     boolean NOT NULL DEFAULT false,
    regdate     timestamp NOT NULL DEFAULT now()
);

CREATE TABLE IF NOT EXISTS tb_regular (
    regularidx  serial PRIMARY KEY,
    regularname text NOT NULL,
    regularcode text NOT NULL,                  -- 2 digits
    exampletype integer NOT NULL DEFAULT 0,
    regdate     timestamp NOT NULL DEFAULT now()
);

-- RemoveQuery: delete the rows of table TableName whose KeyName equals Idx (names as the code writes them).
CREATE OR REPLACE FUNCTION sp_remove_query(tablename text, keyname text, idx text)
RETURNS void LANGUAGE plpgsql AS $$
BEGIN
    EXECUTE format('DELETE FROM %I WHERE %I::text = $1', lower(tablename), lower(keyname)) USING idx;
END $$;

-- ProgramMethod.AddWorking: one usage-log row; returns its Idx.
CREATE OR REPLACE FUNCTION sp_users_usage_insert(userid text DEFAULT '', workdiv text DEFAULT '', userwork text DEFAULT '',
                                                 workmemo text DEFAULT '', membercode text DEFAULT '')
RETURNS integer LANGUAGE sql AS $$
    INSERT INTO tb_users_usage (userid, workdiv, userwork, workmemo, membercode)
    VALUES (coalesce($1, ''), coalesce($2, ''), coalesce($3, ''), coalesce($4, ''), coalesce($5, ''))
    RETURNING idx
$$;

-- ---------------------------------------------------------------- member groups
CREATE OR REPLACE FUNCTION sp_member_group_select(groupidx integer DEFAULT 0)
RETURNS TABLE ("GroupIdx" integer, "GroupName" text) LANGUAGE sql AS $$
    SELECT g.groupidx, g.groupname FROM tb_member_group g
    WHERE coalesce($1, 0) <= 0 OR g.groupidx = $1
    ORDER BY g.groupidx
$$;

-- Returns the group's Idx; 0 when another group has this name.
CREATE OR REPLACE FUNCTION sp_member_group_insert_update(groupidx integer DEFAULT 0, groupname text DEFAULT '')
RETURNS integer LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE r integer;
BEGIN
    IF EXISTS (SELECT 1 FROM tb_member_group g WHERE g.groupname = $2 AND g.groupidx <> coalesce($1, 0)) THEN
        RETURN 0;
    END IF;
    IF coalesce($1, 0) > 0 THEN
        UPDATE tb_member_group g SET groupname = $2 WHERE g.groupidx = $1 RETURNING g.groupidx INTO r;
    ELSE
        INSERT INTO tb_member_group (groupname) VALUES ($2) RETURNING tb_member_group.groupidx INTO r;
    END IF;
    RETURN coalesce(r, 0);
END $$;

-- ---------------------------------------------------------------- always-exam subjects
CREATE OR REPLACE FUNCTION sp_caldatia_subject_select(subjectidx integer DEFAULT 0)
RETURNS TABLE ("SubjectIdx" integer, "SubjectName" text, "ScoreTF" boolean) LANGUAGE sql AS $$
    SELECT s.subjectidx, s.subjectname, s.scoretf FROM tb_caldatia_subject s
    WHERE coalesce($1, 0) <= 0 OR s.subjectidx = $1
    ORDER BY s.subjectidx
$$;

-- Returns the subject's Idx; 0 when another subject has this name.
CREATE OR REPLACE FUNCTION sp_caldatia_subject_insert_update(subjectidx integer DEFAULT 0, subjectname text DEFAULT '',
                                                             scoretf boolean DEFAULT false)
RETURNS integer LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE r integer;
BEGIN
    IF EXISTS (SELECT 1 FROM tb_caldatia_subject s WHERE s.subjectname = $2 AND s.subjectidx <> coalesce($1, 0)) THEN
        RETURN 0;
    END IF;
    IF coalesce($1, 0) > 0 THEN
        UPDATE tb_caldatia_subject s SET subjectname = $2, scoretf = coalesce($3, false)
        WHERE s.subjectidx = $1 RETURNING s.subjectidx INTO r;
    ELSE
        INSERT INTO tb_caldatia_subject (subjectname, scoretf) VALUES ($2, coalesce($3, false))
        RETURNING tb_caldatia_subject.subjectidx INTO r;
    END IF;
    RETURN coalesce(r, 0);
END $$;

-- ---------------------------------------------------------------- regular-exam subjects
CREATE OR REPLACE FUNCTION sp_regular_example_subject_select(subjectidx integer DEFAULT 0)
RETURNS TABLE ("SubjectIdx" integer, "SubjectName" text, "SubjectCode" text, "ExampleType" integer, "ScoreTF" boolean)
LANGUAGE sql AS $$
    SELECT s.subjectidx, s.subjectname, s.subjectcode, s.exampletype, s.scoretf FROM tb_regular_example_subject s
    WHERE coalesce($1, 0) <= 0 OR s.subjectidx = $1
    ORDER BY s.exampletype, s.subjectcode, s.subjectidx
$$;

-- A row (the other subject's Idx) when another subject of this type has the code; no row when it is free.
CREATE OR REPLACE FUNCTION sp_regular_example_subject_code_check(subjectidx integer DEFAULT 0, subjectcode text DEFAULT '',
                                                                 exampletype integer DEFAULT 0)
RETURNS TABLE ("SubjectIdx" integer) LANGUAGE sql AS $$
    SELECT s.subjectidx FROM tb_regular_example_subject s
    WHERE s.subjectcode = $2 AND s.exampletype = $3 AND s.subjectidx <> coalesce($1, 0)
    LIMIT 1
$$;

-- Returns the subject's Idx; 0 when another subject of this type has this name.
CREATE OR REPLACE FUNCTION sp_regular_example_subject_insert_update(subjectidx integer DEFAULT 0, subjectname text DEFAULT '',
                                                                    subjectcode text DEFAULT '', exampletype integer DEFAULT 0,
                                                                    scoretf boolean DEFAULT false)
RETURNS integer LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE r integer;
BEGIN
    IF EXISTS (SELECT 1 FROM tb_regular_example_subject s
               WHERE s.subjectname = $2 AND s.exampletype = $4 AND s.subjectidx <> coalesce($1, 0)) THEN
        RETURN 0;
    END IF;
    IF coalesce($1, 0) > 0 THEN
        UPDATE tb_regular_example_subject s
        SET subjectname = $2, subjectcode = $3, exampletype = $4, scoretf = coalesce($5, false)
        WHERE s.subjectidx = $1 RETURNING s.subjectidx INTO r;
    ELSE
        INSERT INTO tb_regular_example_subject (subjectname, subjectcode, exampletype, scoretf)
        VALUES ($2, $3, $4, coalesce($5, false)) RETURNING tb_regular_example_subject.subjectidx INTO r;
    END IF;
    RETURN coalesce(r, 0);
END $$;

-- AutoComboBox.SetAutoCombo_RegularExample reads by position: 0 SubjectIdx, 1 SubjectName, 2 SubjectCode.
-- _01/_02/_03 are exam types 0/1/2. ReasonDiv is never sent.
CREATE OR REPLACE FUNCTION sp_regular_example_subject_combo_select_01(reasondiv text DEFAULT '')
RETURNS TABLE ("SubjectIdx" integer, "SubjectName" text, "SubjectCode" text) LANGUAGE sql AS $$
    SELECT s.subjectidx, s.subjectname, s.subjectcode FROM tb_regular_example_subject s
    WHERE s.exampletype = 0 ORDER BY s.subjectcode, s.subjectidx
$$;
CREATE OR REPLACE FUNCTION sp_regular_example_subject_combo_select_02(reasondiv text DEFAULT '')
RETURNS TABLE ("SubjectIdx" integer, "SubjectName" text, "SubjectCode" text) LANGUAGE sql AS $$
    SELECT s.subjectidx, s.subjectname, s.subjectcode FROM tb_regular_example_subject s
    WHERE s.exampletype = 1 ORDER BY s.subjectcode, s.subjectidx
$$;
CREATE OR REPLACE FUNCTION sp_regular_example_subject_combo_select_03(reasondiv text DEFAULT '')
RETURNS TABLE ("SubjectIdx" integer, "SubjectName" text, "SubjectCode" text) LANGUAGE sql AS $$
    SELECT s.subjectidx, s.subjectname, s.subjectcode FROM tb_regular_example_subject s
    WHERE s.exampletype = 2 ORDER BY s.subjectcode, s.subjectidx
$$;

-- ---------------------------------------------------------------- job series (직렬)
CREATE OR REPLACE FUNCTION sp_regular_select(regularidx integer DEFAULT 0)
RETURNS TABLE ("RegularIdx" integer, "RegularName" text, "RegularCode" text, "ExampleType" integer)
LANGUAGE sql AS $$
    SELECT r.regularidx, r.regularname, r.regularcode, r.exampletype FROM tb_regular r
    WHERE coalesce($1, 0) <= 0 OR r.regularidx = $1
    ORDER BY r.exampletype, r.regularcode, r.regularidx
$$;

-- A row when another series of this type has the code; no row when it is free.
CREATE OR REPLACE FUNCTION sp_regular_code_check(regularidx integer DEFAULT 0, regularcode text DEFAULT '',
                                                 exampletype integer DEFAULT 0)
RETURNS TABLE ("RegularIdx" integer) LANGUAGE sql AS $$
    SELECT r.regularidx FROM tb_regular r
    WHERE r.regularcode = $2 AND r.exampletype = $3 AND r.regularidx <> coalesce($1, 0)
    LIMIT 1
$$;

-- Returns the series' Idx; 0 when another series of this type has this name.
CREATE OR REPLACE FUNCTION sp_regular_insert_update(regularidx integer DEFAULT 0, regularname text DEFAULT '',
                                                    regularcode text DEFAULT '', exampletype integer DEFAULT 0)
RETURNS integer LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE r integer;
BEGIN
    IF EXISTS (SELECT 1 FROM tb_regular g
               WHERE g.regularname = $2 AND g.exampletype = $4 AND g.regularidx <> coalesce($1, 0)) THEN
        RETURN 0;
    END IF;
    IF coalesce($1, 0) > 0 THEN
        UPDATE tb_regular g SET regularname = $2, regularcode = $3, exampletype = $4
        WHERE g.regularidx = $1 RETURNING g.regularidx INTO r;
    ELSE
        INSERT INTO tb_regular (regularname, regularcode, exampletype) VALUES ($2, $3, $4)
        RETURNING tb_regular.regularidx INTO r;
    END IF;
    RETURN coalesce(r, 0);
END $$;

-- ---------------------------------------------------------------- members
-- GroupIdx 0 = all groups; SearchName '' = all names.
CREATE OR REPLACE FUNCTION sp_member_select_list(groupidx integer DEFAULT 0, searchname text DEFAULT '')
RETURNS TABLE ("MemberCode" text, "MemberName" text, "MemberSex" text) LANGUAGE sql AS $$
    SELECT m.membercode, m.membername, m.membersex FROM tb_member m
    WHERE (coalesce($1, 0) <= 0 OR m.membergroup = $1)
      AND (coalesce($2, '') = '' OR strpos(lower(m.membername), lower($2)) > 0)
    ORDER BY m.membercode
$$;

-- GroupName is "전체 원생" (the combo's first item) when the member has no group.
CREATE OR REPLACE FUNCTION sp_member_select_info(membercode text)
RETURNS TABLE ("MemberName" text, "MemberMobile" text, "MemberSex" text, "GroupName" text,
               "MobileTF" boolean, "Memo" text) LANGUAGE sql AS $$
    SELECT m.membername, m.membermobile, m.membersex, coalesce(g.groupname, '전체 원생'), m.mobiletf, m.memo
    FROM tb_member m LEFT JOIN tb_member_group g ON g.groupidx = m.membergroup
    WHERE m.membercode = $1
$$;

-- The next member code, 5 digits.
CREATE OR REPLACE FUNCTION sp_member_select_new_membercode()
RETURNS text LANGUAGE sql AS $$
    SELECT lpad(nextval('tb_member_code_seq')::text, 5, '0')
$$;

CREATE OR REPLACE FUNCTION sp_member_insert(membercode text, membername text, membermobile text DEFAULT '',
                                            membersex text DEFAULT '', membergroup integer DEFAULT 0,
                                            mobiletf boolean DEFAULT false, memo text DEFAULT '')
RETURNS void LANGUAGE sql AS $$
    INSERT INTO tb_member (membercode, membername, membermobile, membersex, membergroup, mobiletf, memo)
    VALUES ($1, $2, coalesce($3, ''), coalesce($4, ''), coalesce($5, 0), coalesce($6, false), coalesce($7, ''))
$$;

-- Returns the member code ('' when there is no such member).
CREATE OR REPLACE FUNCTION sp_member_update(membercode text, membername text, membermobile text DEFAULT '',
                                            membersex text DEFAULT '', membergroup integer DEFAULT 0,
                                            mobiletf boolean DEFAULT false, memo text DEFAULT '')
RETURNS text LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE r text;
BEGIN
    UPDATE tb_member m
    SET membername = $2, membermobile = coalesce($3, ''), membersex = coalesce($4, ''),
        membergroup = coalesce($5, 0), mobiletf = coalesce($6, false), memo = coalesce($7, '')
    WHERE m.membercode = $1 RETURNING m.membercode INTO r;
    RETURN coalesce(r, '');
END $$;

-- A member's exam history. The exam tables come with 20_caldatia.sql and 30_regular.sql, which replace
-- these two; until then they list nothing. (Keep the same result columns there, or DROP FUNCTION first.)
CREATE OR REPLACE FUNCTION sp_member_caldatia_list(startdate timestamp, enddate timestamp, membercode text)
RETURNS TABLE ("ExampleIdx" integer, "ExampleTitle" text, "RegDate" timestamp) LANGUAGE sql AS $$
    SELECT NULL::integer, NULL::text, NULL::timestamp WHERE false
$$;

CREATE OR REPLACE FUNCTION sp_member_regualr_example_list(startdate timestamp, enddate timestamp, membercode text)
RETURNS TABLE ("ExampleIdx" integer, "ExampleType" integer, "ExampleTitle" text, "RegDate" timestamp) LANGUAGE sql AS $$
    SELECT NULL::integer, NULL::integer, NULL::text, NULL::timestamp WHERE false
$$;
