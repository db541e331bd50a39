-- Academy model, part 3: regular exams (정시시험): the exams, their answer keys, the marks, and the procedures of the
-- list, the register, the marking, the rank table, the item analysis and the member report.
-- No schema names: it runs after 10_base.sql and 20_caldatia.sql with search_path set to the academy's schema.
-- Output columns are quoted in the code's own spelling. Exam types: 0 경찰(일반공채), 1 경찰(경행경채), 2 공무원.
--
-- Rules used below:
--   * a question is right when the mark equals the key ("13", two marks, is never right); its 배점 counts then;
--   * a member takes a subject when his sheet marks at least one of its questions; his subjects, in slot order,
--     are his Score1..Score5; his total and average are over those;
--   * the adjusted score (조정점수) of a subject marked ScoreTF is 50 + 10 * (score - mean) / SD over the
--     subject's examinees (50 when SD is 0); for other subjects it is the raw score;
--   * ranks are by the raw total (ties share the rank); the 공무원 (type 2) member report compares a member
--     with his own job series, the other types with everyone.

CREATE TABLE IF NOT EXISTS tb_regular_example (
    exampleidx   serial PRIMARY KEY,
    exampletype  integer NOT NULL DEFAULT 0,
    exampletitle text NOT NULL DEFAULT '',
    subjectidx01 integer NOT NULL DEFAULT 0,
    subjectidx02 integer NOT NULL DEFAULT 0,
    subjectidx03 integer NOT NULL DEFAULT 0,
    subjectidx04 integer NOT NULL DEFAULT 0,
    subjectidx05 integer NOT NULL DEFAULT 0,
    subjectidx06 integer NOT NULL DEFAULT 0,
    subjectidx07 integer NOT NULL DEFAULT 0,
    subjectidx08 integer NOT NULL DEFAULT 0,
    subjectidx09 integer NOT NULL DEFAULT 0,
    subjectidx10 integer NOT NULL DEFAULT 0,
    subjectidx11 integer NOT NULL DEFAULT 0,
    subjectidx12 integer NOT NULL DEFAULT 0,
    subjectidx13 integer NOT NULL DEFAULT 0,
    subjectidx14 integer NOT NULL DEFAULT 0,
    subjectidx15 integer NOT NULL DEFAULT 0,
    subjectidx16 integer NOT NULL DEFAULT 0,
    subjectidx17 integer NOT NULL DEFAULT 0,
    subjectidx18 integer NOT NULL DEFAULT 0,
    subjectidx19 integer NOT NULL DEFAULT 0,
    subjectidx20 integer NOT NULL DEFAULT 0,
    regdate      timestamp NOT NULL DEFAULT now()
);

-- The answer key: one row per question; Question is the number within the subject.
CREATE TABLE IF NOT EXISTS tb_regular_example_answer (
    exampleidx  integer NOT NULL REFERENCES tb_regular_example ON DELETE CASCADE,
    subjectidx  integer NOT NULL,
    question    integer NOT NULL,
    subjectcode text NOT NULL DEFAULT '',
    answer      integer NOT NULL DEFAULT 0,
    score       double precision NOT NULL DEFAULT 0
);

-- The marks: one row per member, subject taken and question. The reference (no cascade) refuses to delete
-- an exam while it has marks.
CREATE TABLE IF NOT EXISTS tb_regular_example_mark (
    exampleidx  integer NOT NULL REFERENCES tb_regular_example,
    membercode  text NOT NULL,
    regularcode text NOT NULL DEFAULT '',
    subjectidx  integer NOT NULL,
    question    integer NOT NULL,
    mark        text NOT NULL DEFAULT '',
    regdate     timestamp NOT NULL DEFAULT now()
);
CREATE INDEX IF NOT EXISTS tb_regular_example_mark_ix ON tb_regular_example_mark (exampleidx, membercode);

-- An exam's subject slots in order (empty slots left out).
CREATE OR REPLACE VIEW vw_regular_example_slot AS
    SELECT e.exampleidx, min(s.slot)::integer AS slot, s.subjectidx
    FROM tb_regular_example e,
         unnest(ARRAY[e.subjectidx01, e.subjectidx02, e.subjectidx03, e.subjectidx04, e.subjectidx05,
                      e.subjectidx06, e.subjectidx07, e.subjectidx08, e.subjectidx09, e.subjectidx10,
                      e.subjectidx11, e.subjectidx12, e.subjectidx13, e.subjectidx14, e.subjectidx15,
                      e.subjectidx16, e.subjectidx17, e.subjectidx18, e.subjectidx19, e.subjectidx20])
             WITH ORDINALITY AS s(subjectidx, slot)
    WHERE s.subjectidx <> 0
    GROUP BY e.exampleidx, s.subjectidx;

-- Each member's graded subjects: raw score, adjusted score, and the subject's place (Seq) among his subjects.
CREATE OR REPLACE VIEW vw_regular_example_score AS
    SELECT k.exampleidx, k.membercode, k.regularcode, k.subjectidx, k.slot,
           row_number() OVER (PARTITION BY k.exampleidx, k.membercode ORDER BY k.slot)::integer AS seq,
           k.score,
           CASE WHEN coalesce(s.scoretf, false)
                THEN round(coalesce(50 + 10 * (k.score - avg(k.score) OVER w) / nullif(stddev_pop(k.score) OVER w, 0),
                                    50)::numeric, 2)::double precision
                ELSE k.score END AS stdscore
    FROM (SELECT m.exampleidx, m.membercode, max(m.regularcode) AS regularcode, m.subjectidx, sl.slot,
                 sum(CASE WHEN m.mark = a.answer::text THEN a.score ELSE 0 END) AS score
          FROM tb_regular_example_mark m
          JOIN tb_regular_example_answer a
            ON a.exampleidx = m.exampleidx AND a.subjectidx = m.subjectidx AND a.question = m.question
          JOIN vw_regular_example_slot sl ON sl.exampleidx = m.exampleidx AND sl.subjectidx = m.subjectidx
          GROUP BY m.exampleidx, m.membercode, m.subjectidx, sl.slot) k
    LEFT JOIN tb_regular_example_subject s ON s.subjectidx = k.subjectidx
    WINDOW w AS (PARTITION BY k.exampleidx, k.subjectidx);

-- Each examinee of an exam: his first five subjects with their scores, his total and average.
CREATE OR REPLACE VIEW vw_regular_example_member AS
    SELECT v.exampleidx, v.membercode, max(v.regularcode) AS regularcode,
           coalesce(max(m.membername), '') AS membername, coalesce(max(m.membersex), '') AS membersex,
           count(*)::integer AS subjectcount,
           coalesce(max(v.subjectidx) FILTER (WHERE v.seq = 1), 0) AS subjectidx1,
           coalesce(max(v.subjectidx) FILTER (WHERE v.seq = 2), 0) AS subjectidx2,
           coalesce(max(v.subjectidx) FILTER (WHERE v.seq = 3), 0) AS subjectidx3,
           coalesce(max(v.subjectidx) FILTER (WHERE v.seq = 4), 0) AS subjectidx4,
           coalesce(max(v.subjectidx) FILTER (WHERE v.seq = 5), 0) AS subjectidx5,
           coalesce(max(v.score) FILTER (WHERE v.seq = 1), 0) AS score1,
           coalesce(max(v.score) FILTER (WHERE v.seq = 2), 0) AS score2,
           coalesce(max(v.score) FILTER (WHERE v.seq = 3), 0) AS score3,
           coalesce(max(v.score) FILTER (WHERE v.seq = 4), 0) AS score4,
           coalesce(max(v.score) FILTER (WHERE v.seq = 5), 0) AS score5,
           coalesce(max(v.stdscore) FILTER (WHERE v.seq = 3), 0) AS stdscore3,
           coalesce(max(v.stdscore) FILTER (WHERE v.seq = 4), 0) AS stdscore4,
           coalesce(max(v.stdscore) FILTER (WHERE v.seq = 5), 0) AS stdscore5,
           sum(v.score) AS scoretotal,
           round((sum(v.score) / count(*))::numeric, 1)::double precision AS scoreave
    FROM vw_regular_example_score v
    LEFT JOIN tb_member m ON m.membercode = v.membercode
    WHERE v.seq <= 5
    GROUP BY v.exampleidx, v.membercode;

-- The series a member report compares with: his own for 공무원, every series ('') for the police types.
CREATE OR REPLACE FUNCTION fn_regular_example_scope(exampleidx integer, membercode text)
RETURNS text LANGUAGE sql STABLE AS $$
    SELECT coalesce((SELECT CASE WHEN e.exampletype = 2 THEN v.regularcode ELSE '' END
                     FROM tb_regular_example e JOIN vw_regular_example_member v ON v.exampleidx = e.exampleidx
                     WHERE e.exampleidx = $1 AND v.membercode = $2), '')
$$;

-- ---------------------------------------------------------------- list, register
-- The list: exams registered in the range whose title or subjects hold the keyword.
CREATE OR REPLACE FUNCTION sp_regular_example_list_select(startdate timestamp, enddate timestamp, keyword text DEFAULT '')
RETURNS TABLE ("ExampleIdx" integer, "ExampleType" integer, "ExampleTitle" text, "SubjectNames" text, "RegDate" timestamp)
LANGUAGE sql AS $$
    SELECT x.exampleidx, x.exampletype, x.exampletitle, x.names, x.regdate
    FROM (SELECT e.exampleidx, e.exampletype, e.exampletitle, e.regdate,
                 coalesce((SELECT string_agg(s.subjectname, ', ' ORDER BY sl.slot)
                           FROM vw_regular_example_slot sl JOIN tb_regular_example_subject s ON s.subjectidx = sl.subjectidx
                           WHERE sl.exampleidx = e.exampleidx), '') AS names
          FROM tb_regular_example e
          WHERE e.regdate BETWEEN $1 AND $2) x
    WHERE coalesce($3, '') = '' OR strpos(lower(x.exampletitle), lower($3)) > 0 OR strpos(lower(x.names), lower($3)) > 0
    ORDER BY x.regdate DESC, x.exampleidx DESC
$$;

CREATE OR REPLACE FUNCTION sp_regular_example_select(exampleidx integer)
RETURNS TABLE ("ExampleType" integer, "ExampleTitle" text,
               "SubjectIdx01" integer, "SubjectIdx02" integer, "SubjectIdx03" integer, "SubjectIdx04" integer,
               "SubjectIdx05" integer, "SubjectIdx06" integer, "SubjectIdx07" integer, "SubjectIdx08" integer,
               "SubjectIdx09" integer, "SubjectIdx10" integer, "SubjectIdx11" integer, "SubjectIdx12" integer,
               "SubjectIdx13" integer, "SubjectIdx14" integer, "SubjectIdx15" integer, "SubjectIdx16" integer,
               "SubjectIdx17" integer, "SubjectIdx18" integer, "SubjectIdx19" integer, "SubjectIdx20" integer,
               "RegDate" timestamp, "AnswerModTF" boolean)
LANGUAGE sql AS $$
    SELECT e.exampletype, e.exampletitle,
           e.subjectidx01, e.subjectidx02, e.subjectidx03, e.subjectidx04, e.subjectidx05,
           e.subjectidx06, e.subjectidx07, e.subjectidx08, e.subjectidx09, e.subjectidx10,
           e.subjectidx11, e.subjectidx12, e.subjectidx13, e.subjectidx14, e.subjectidx15,
           e.subjectidx16, e.subjectidx17, e.subjectidx18, e.subjectidx19, e.subjectidx20,
           e.regdate, EXISTS (SELECT 1 FROM tb_regular_example_mark m WHERE m.exampleidx = e.exampleidx)
    FROM tb_regular_example e WHERE e.exampleidx = $1
$$;

-- One subject's answer key, in question order.
CREATE OR REPLACE FUNCTION sp_regular_example_answer_select(exampletype integer, exampleidx integer, subjectidx integer)
RETURNS TABLE ("SubjectName" text, "SubjectIdx" integer, "Answer" integer, "Score" double precision, "SubjectCode" text)
LANGUAGE sql AS $$
    SELECT coalesce(s.subjectname, ''), a.subjectidx, a.answer, a.score, a.subjectcode
    FROM tb_regular_example_answer a LEFT JOIN tb_regular_example_subject s ON s.subjectidx = a.subjectidx
    WHERE a.exampleidx = $2 AND a.subjectidx = $3
    ORDER BY a.question
$$;

-- Inserts (ExampleIdx 0) or updates an exam; returns its ExampleIdx.
CREATE OR REPLACE FUNCTION sp_regular_example_insert_update(exampleidx integer, exampletype integer, exampletitle text,
    subjectidx01 integer DEFAULT 0, subjectidx02 integer DEFAULT 0, subjectidx03 integer DEFAULT 0, subjectidx04 integer DEFAULT 0,
    subjectidx05 integer DEFAULT 0, subjectidx06 integer DEFAULT 0, subjectidx07 integer DEFAULT 0, subjectidx08 integer DEFAULT 0,
    subjectidx09 integer DEFAULT 0, subjectidx10 integer DEFAULT 0, subjectidx11 integer DEFAULT 0, subjectidx12 integer DEFAULT 0,
    subjectidx13 integer DEFAULT 0, subjectidx14 integer DEFAULT 0, subjectidx15 integer DEFAULT 0, subjectidx16 integer DEFAULT 0,
    subjectidx17 integer DEFAULT 0, subjectidx18 integer DEFAULT 0, subjectidx19 integer DEFAULT 0, subjectidx20 integer DEFAULT 0,
    regdate timestamp DEFAULT now())
RETURNS integer LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE r integer;
BEGIN
    IF coalesce($1, 0) > 0 THEN
        UPDATE tb_regular_example e
        SET exampletype = $2, exampletitle = $3,
            subjectidx01 = coalesce($4, 0), subjectidx02 = coalesce($5, 0), subjectidx03 = coalesce($6, 0),
            subjectidx04 = coalesce($7, 0), subjectidx05 = coalesce($8, 0), subjectidx06 = coalesce($9, 0),
            subjectidx07 = coalesce($10, 0), subjectidx08 = coalesce($11, 0), subjectidx09 = coalesce($12, 0),
            subjectidx10 = coalesce($13, 0), subjectidx11 = coalesce($14, 0), subjectidx12 = coalesce($15, 0),
            subjectidx13 = coalesce($16, 0), subjectidx14 = coalesce($17, 0), subjectidx15 = coalesce($18, 0),
            subjectidx16 = coalesce($19, 0), subjectidx17 = coalesce($20, 0), subjectidx18 = coalesce($21, 0),
            subjectidx19 = coalesce($22, 0), subjectidx20 = coalesce($23, 0), regdate = $24
        WHERE e.exampleidx = $1 RETURNING e.exampleidx INTO r;
    ELSE
        INSERT INTO tb_regular_example (exampletype, exampletitle,
            subjectidx01, subjectidx02, subjectidx03, subjectidx04, subjectidx05, subjectidx06, subjectidx07,
            subjectidx08, subjectidx09, subjectidx10, subjectidx11, subjectidx12, subjectidx13, subjectidx14,
            subjectidx15, subjectidx16, subjectidx17, subjectidx18, subjectidx19, subjectidx20, regdate)
        VALUES ($2, $3, coalesce($4, 0), coalesce($5, 0), coalesce($6, 0), coalesce($7, 0), coalesce($8, 0),
            coalesce($9, 0), coalesce($10, 0), coalesce($11, 0), coalesce($12, 0), coalesce($13, 0), coalesce($14, 0),
            coalesce($15, 0), coalesce($16, 0), coalesce($17, 0), coalesce($18, 0), coalesce($19, 0), coalesce($20, 0),
            coalesce($21, 0), coalesce($22, 0), coalesce($23, 0), $24)
        RETURNING tb_regular_example.exampleidx INTO r;
    END IF;
    RETURN coalesce(r, 0);
END $$;

CREATE OR REPLACE FUNCTION sp_regular_example_answer_insert(exampleidx integer, question integer, subjectidx integer,
                                                            subjectcode text DEFAULT '', answer integer DEFAULT 0,
                                                            score double precision DEFAULT 0)
RETURNS void LANGUAGE sql AS $$
    INSERT INTO tb_regular_example_answer (exampleidx, question, subjectidx, subjectcode, answer, score)
    VALUES ($1, $2, $3, coalesce($4, ''), coalesce($5, 0), coalesce($6, 0))
$$;

CREATE OR REPLACE FUNCTION sp_regular_example_answer_delete(exampleidx integer)
RETURNS void LANGUAGE sql AS $$
    DELETE FROM tb_regular_example_answer a WHERE a.exampleidx = $1
$$;

-- ---------------------------------------------------------------- marking
-- The whole answer key in sheet order: the subject slots in turn, each subject's questions in order.
CREATE OR REPLACE FUNCTION sp_regular_example_mark_answer_select(exampleidx integer)
RETURNS TABLE ("SubjectIdx" integer, "Question" integer, "Answer" integer) LANGUAGE sql AS $$
    SELECT a.subjectidx, a.question, a.answer
    FROM tb_regular_example_answer a
    JOIN vw_regular_example_slot sl ON sl.exampleidx = a.exampleidx AND sl.subjectidx = a.subjectidx
    WHERE a.exampleidx = $1
    ORDER BY sl.slot, a.question
$$;

-- Stores one sheet: Marks holds one entry per question in sheet order, comma-separated ('' = no mark).
-- Only the subjects the sheet marks are stored; a member marked again replaces his marks.
CREATE OR REPLACE FUNCTION sp_regular_example_mark_insert(exampleidx integer, membercode text, regularcode text DEFAULT '',
                                                          marks text DEFAULT '')
RETURNS void LANGUAGE sql AS $$
    DELETE FROM tb_regular_example_mark m WHERE m.exampleidx = $1 AND m.membercode = $2;
    WITH k AS (SELECT a.subjectidx, a.question, row_number() OVER (ORDER BY sl.slot, a.question) AS n
               FROM tb_regular_example_answer a
               JOIN vw_regular_example_slot sl ON sl.exampleidx = a.exampleidx AND sl.subjectidx = a.subjectidx
               WHERE a.exampleidx = $1),
         s AS (SELECT k.subjectidx, k.question, coalesce(trim(x.mark), '') AS mark
               FROM k LEFT JOIN unnest(string_to_array(coalesce($4, ''), ',')) WITH ORDINALITY AS x(mark, n) ON x.n = k.n)
    INSERT INTO tb_regular_example_mark (exampleidx, membercode, regularcode, subjectidx, question, mark)
    SELECT $1, $2, coalesce($3, ''), s.subjectidx, s.question, s.mark FROM s
    WHERE s.subjectidx IN (SELECT s2.subjectidx FROM s s2 WHERE s2.mark <> '');
$$;

-- The members the batch print prints: every member marked in the exam.
CREATE OR REPLACE FUNCTION sp_regular_example_select_for_membercode_print(exampleidx integer)
RETURNS TABLE ("MemberCode" text) LANGUAGE sql AS $$
    SELECT DISTINCT m.membercode FROM tb_regular_example_mark m WHERE m.exampleidx = $1 ORDER BY 1
$$;

-- A member's marked regular exams registered in the range (member screen, tab 정시시험).
CREATE OR REPLACE FUNCTION sp_member_regualr_example_list(startdate timestamp, enddate timestamp, membercode text)
RETURNS TABLE ("ExampleIdx" integer, "ExampleType" integer, "ExampleTitle" text, "RegDate" timestamp) LANGUAGE sql AS $$
    SELECT e.exampleidx, e.exampletype, e.exampletitle, e.regdate
    FROM tb_regular_example e
    WHERE e.regdate BETWEEN $1 AND $2
      AND EXISTS (SELECT 1 FROM tb_regular_example_mark m WHERE m.exampleidx = e.exampleidx AND m.membercode = $3)
    ORDER BY e.regdate DESC, e.exampleidx DESC
$$;

-- ---------------------------------------------------------------- rank table
-- The job series of the exam's examinees.
CREATE OR REPLACE FUNCTION sp_regular_example_rank_info_select(exampleidx integer, exampletype integer DEFAULT 0)
RETURNS TABLE ("RegularName" text, "RegularCode" text) LANGUAGE sql AS $$
    SELECT coalesce(max(r.regularname), c.regularcode), c.regularcode
    FROM (SELECT DISTINCT m.regularcode FROM tb_regular_example_mark m WHERE m.exampleidx = $1 AND m.regularcode <> '') c
    LEFT JOIN tb_regular r ON r.regularcode = c.regularcode AND r.exampletype = $2
    GROUP BY c.regularcode ORDER BY c.regularcode
$$;

-- RegularCode '' = every series, Sex '' = both.
CREATE OR REPLACE FUNCTION sp_regular_example_select_for_print_ranktable(exampleidx integer, exampletype integer DEFAULT 0,
                                                                         regularcode text DEFAULT '', sex text DEFAULT '')
RETURNS TABLE ("MemberCount" integer, "ExampleTitle" text, "RegDate" timestamp) LANGUAGE sql AS $$
    SELECT (SELECT count(*)::integer FROM vw_regular_example_member v
            WHERE v.exampleidx = e.exampleidx AND (coalesce($3, '') = '' OR v.regularcode = $3)
              AND (coalesce($4, '') = '' OR v.membersex = $4)),
           e.exampletitle, e.regdate
    FROM tb_regular_example e WHERE e.exampleidx = $1
$$;

-- The examinees of the series/sex, ranked among themselves by the total.
CREATE OR REPLACE FUNCTION sp_regular_example_score_select_for_print_ranktable(exampleidx integer, exampletype integer DEFAULT 0,
                                                                               regularcode text DEFAULT '', sex text DEFAULT '')
RETURNS TABLE ("MemberName" text, "MemberCode" text, "Sex" text, "Score1" double precision, "Score2" double precision,
               "Score3" double precision, "Score4" double precision, "Score5" double precision,
               "TotalScore" double precision, "AVE" double precision, "TotalRank" integer, "MemberCount" integer)
LANGUAGE sql AS $$
    SELECT v.membername, v.membercode, v.membersex, v.score1, v.score2, v.score3, v.score4, v.score5,
           v.scoretotal, v.scoreave,
           (rank() OVER (ORDER BY v.scoretotal DESC))::integer, (count(*) OVER ())::integer
    FROM vw_regular_example_member v
    WHERE v.exampleidx = $1 AND (coalesce($3, '') = '' OR v.regularcode = $3)
      AND (coalesce($4, '') = '' OR v.membersex = $4)
    ORDER BY v.scoretotal DESC, v.membercode
$$;

-- ---------------------------------------------------------------- item analysis
CREATE OR REPLACE FUNCTION sp_regular_example_subject_select_for_print_answertable(exampleidx integer)
RETURNS TABLE ("SubjectName" text, "SubjectIdx" integer) LANGUAGE sql AS $$
    SELECT coalesce(s.subjectname, ''), sl.subjectidx
    FROM vw_regular_example_slot sl LEFT JOIN tb_regular_example_subject s ON s.subjectidx = sl.subjectidx
    WHERE sl.exampleidx = $1 ORDER BY sl.slot
$$;

-- ScoreAve is NULL while nobody took the subject.
CREATE OR REPLACE FUNCTION sp_regular_example_select_for_answertable(exampleidx integer, subjectidx integer)
RETURNS TABLE ("ExampleTitle" text, "ExamMemberCount" integer, "RegDate" timestamp, "SubjectName" text,
               "ScoreAve" double precision) LANGUAGE sql AS $$
    SELECT e.exampletitle, count(v.membercode)::integer, e.regdate, coalesce(max(s.subjectname), ''),
           round(avg(v.score)::numeric, 1)::double precision
    FROM tb_regular_example e
    LEFT JOIN vw_regular_example_score v ON v.exampleidx = e.exampleidx AND v.subjectidx = $2
    LEFT JOIN tb_regular_example_subject s ON s.subjectidx = $2
    WHERE e.exampleidx = $1
    GROUP BY e.exampleidx, e.exampletitle, e.regdate
$$;

-- Per question: the key, the most chosen wrong option, the share (%) of examinees choosing each option 1..5
-- (a double mark counts for none), and the correct rate (%).
CREATE OR REPLACE FUNCTION sp_regular_example_answertable_select_for_print(exampleidx integer, subjectidx integer)
RETURNS TABLE ("Question" integer, "Answer" integer, "Marked" text,
               "Answer1" double precision, "Answer2" double precision, "Answer3" double precision,
               "Answer4" double precision, "Answer5" double precision, "CorrectRate" double precision)
LANGUAGE sql AS $$
    SELECT a.question, a.answer,
           coalesce((SELECT m.mark FROM tb_regular_example_mark m
                     WHERE m.exampleidx = a.exampleidx AND m.subjectidx = a.subjectidx AND m.question = a.question
                       AND m.mark IN ('1', '2', '3', '4', '5') AND m.mark <> a.answer::text
                     GROUP BY m.mark ORDER BY count(*) DESC, m.mark LIMIT 1), ''),
           round(coalesce(100.0 * count(*) FILTER (WHERE m.mark = '1') / nullif(count(m.mark), 0), 0), 1)::double precision,
           round(coalesce(100.0 * count(*) FILTER (WHERE m.mark = '2') / nullif(count(m.mark), 0), 0), 1)::double precision,
           round(coalesce(100.0 * count(*) FILTER (WHERE m.mark = '3') / nullif(count(m.mark), 0), 0), 1)::double precision,
           round(coalesce(100.0 * count(*) FILTER (WHERE m.mark = '4') / nullif(count(m.mark), 0), 0), 1)::double precision,
           round(coalesce(100.0 * count(*) FILTER (WHERE m.mark = '5') / nullif(count(m.mark), 0), 0), 1)::double precision,
           round(coalesce(100.0 * count(*) FILTER (WHERE m.mark = a.answer::text) / nullif(count(m.mark), 0), 0), 1)::double precision
    FROM tb_regular_example_answer a
    LEFT JOIN tb_regular_example_mark m
           ON m.exampleidx = a.exampleidx AND m.subjectidx = a.subjectidx AND m.question = a.question
    WHERE a.exampleidx = $1 AND a.subjectidx = $2
    GROUP BY a.exampleidx, a.subjectidx, a.question, a.answer
    ORDER BY a.question
$$;

-- ---------------------------------------------------------------- member report
-- The member's sheet: his five subjects and scores, adjusted scores, total, rank and examinee count (in his
-- scope), his subject count and the question count of each of his subjects.
CREATE OR REPLACE FUNCTION sp_regular_example_select_for_print_report(exampleidx integer, membercode text,
                                                                      exampletype integer DEFAULT 0)
RETURNS TABLE ("ExampleTitle" text, "MemberName" text, "RegDate" timestamp,
               "SubjectIdx01" integer, "SubjectIdx02" integer, "SubjectIdx03" integer, "SubjectIdx04" integer,
               "SubjectIdx05" integer, "Score1" double precision, "Score2" double precision, "Score3" double precision,
               "Score4" double precision, "Score5" double precision, "ScoreTotal" double precision,
               "ExamMemberCount" integer, "RegularCode" text, "RegularName" text, "ScoreAve" double precision,
               "TotalRank" integer, "SubjectName03" text, "SubjectName04" text, "SubjectName05" text,
               "StdScore3" double precision, "StdScore4" double precision, "StdScore5" double precision,
               "SubjectCount" integer, "QuestionCount1" integer, "QuestionCount2" integer, "QuestionCount3" integer,
               "QuestionCount4" integer, "QuestionCount5" integer)
LANGUAGE sql AS $$
    WITH r AS (SELECT v.*, (rank() OVER (ORDER BY v.scoretotal DESC))::integer AS totalrank,
                      (count(*) OVER ())::integer AS membercount
               FROM vw_regular_example_member v
               WHERE v.exampleidx = $1
                 AND (fn_regular_example_scope($1, $2) = '' OR v.regularcode = fn_regular_example_scope($1, $2)))
    SELECT e.exampletitle, r.membername, e.regdate,
           r.subjectidx1, r.subjectidx2, r.subjectidx3, r.subjectidx4, r.subjectidx5,
           r.score1, r.score2, r.score3, r.score4, r.score5, r.scoretotal,
           r.membercount, fn_regular_example_scope($1, $2),
           coalesce((SELECT g.regularname FROM tb_regular g
                     WHERE g.regularcode = r.regularcode AND g.exampletype = e.exampletype LIMIT 1), r.regularcode),
           r.scoreave, r.totalrank,
           coalesce((SELECT s.subjectname FROM tb_regular_example_subject s WHERE s.subjectidx = r.subjectidx3), ''),
           coalesce((SELECT s.subjectname FROM tb_regular_example_subject s WHERE s.subjectidx = r.subjectidx4), ''),
           coalesce((SELECT s.subjectname FROM tb_regular_example_subject s WHERE s.subjectidx = r.subjectidx5), ''),
           r.stdscore3, r.stdscore4, r.stdscore5, r.subjectcount,
           (SELECT count(*)::integer FROM tb_regular_example_answer a WHERE a.exampleidx = $1 AND a.subjectidx = r.subjectidx1),
           (SELECT count(*)::integer FROM tb_regular_example_answer a WHERE a.exampleidx = $1 AND a.subjectidx = r.subjectidx2),
           (SELECT count(*)::integer FROM tb_regular_example_answer a WHERE a.exampleidx = $1 AND a.subjectidx = r.subjectidx3),
           (SELECT count(*)::integer FROM tb_regular_example_answer a WHERE a.exampleidx = $1 AND a.subjectidx = r.subjectidx4),
           (SELECT count(*)::integer FROM tb_regular_example_answer a WHERE a.exampleidx = $1 AND a.subjectidx = r.subjectidx5)
    FROM r JOIN tb_regular_example e ON e.exampleidx = r.exampleidx
    WHERE r.membercode = $2
$$;

-- The member's rank in each of his subjects among the subject's examinees in his scope (0/0 for no subject).
CREATE OR REPLACE FUNCTION sp_regular_example_rank_for_print_report(exampleidx integer, membercode text,
    subjectidx1 integer DEFAULT 0, subjectidx2 integer DEFAULT 0, subjectidx3 integer DEFAULT 0,
    subjectidx4 integer DEFAULT 0, subjectidx5 integer DEFAULT 0)
RETURNS TABLE ("Rank1" integer, "Rank2" integer, "Rank3" integer, "Rank4" integer, "Rank5" integer,
               "SubjectCount1" integer, "SubjectCount2" integer, "SubjectCount3" integer, "SubjectCount4" integer,
               "SubjectCount5" integer)
LANGUAGE sql AS $$
    WITH r AS (SELECT v.membercode, v.subjectidx, (rank() OVER (PARTITION BY v.subjectidx ORDER BY v.score DESC))::integer AS rk,
                      (count(*) OVER (PARTITION BY v.subjectidx))::integer AS cnt
               FROM vw_regular_example_score v
               WHERE v.exampleidx = $1
                 AND (fn_regular_example_scope($1, $2) = '' OR v.regularcode = fn_regular_example_scope($1, $2))),
         me AS (SELECT * FROM r WHERE r.membercode = $2)
    SELECT coalesce((SELECT me.rk FROM me WHERE me.subjectidx = $3), 0),
           coalesce((SELECT me.rk FROM me WHERE me.subjectidx = $4), 0),
           coalesce((SELECT me.rk FROM me WHERE me.subjectidx = $5), 0),
           coalesce((SELECT me.rk FROM me WHERE me.subjectidx = $6), 0),
           coalesce((SELECT me.rk FROM me WHERE me.subjectidx = $7), 0),
           coalesce((SELECT me.cnt FROM me WHERE me.subjectidx = $3), 0),
           coalesce((SELECT me.cnt FROM me WHERE me.subjectidx = $4), 0),
           coalesce((SELECT me.cnt FROM me WHERE me.subjectidx = $5), 0),
           coalesce((SELECT me.cnt FROM me WHERE me.subjectidx = $6), 0),
           coalesce((SELECT me.cnt FROM me WHERE me.subjectidx = $7), 0)
$$;

-- Averages of Score1..5 and of the total over the examinees of the series ('' = all): all of them, the best
-- 10 % and the best 30 % by the total (of MemberCount examinees, at least one).
CREATE OR REPLACE FUNCTION sp_regular_example_score_all_rate_for_print_report(exampleidx integer, regularcode text DEFAULT '',
                                                                              membercount integer DEFAULT 0)
RETURNS TABLE ("ScoreAve01" double precision, "ScoreAve02" double precision, "ScoreAve03" double precision,
               "ScoreAve04" double precision, "ScoreAve05" double precision, "ScoreAveTotal" double precision,
               "Top10Ave01" double precision, "Top10Ave02" double precision, "Top10Ave03" double precision,
               "Top10Ave04" double precision, "Top10Ave05" double precision, "Top10AveTotal" double precision,
               "Top30Ave01" double precision, "Top30Ave02" double precision, "Top30Ave03" double precision,
               "Top30Ave04" double precision, "Top30Ave05" double precision, "Top30AveTotal" double precision)
LANGUAGE sql AS $$
    WITH v AS (SELECT v.*, row_number() OVER (ORDER BY v.scoretotal DESC, v.membercode) AS n
               FROM vw_regular_example_member v
               WHERE v.exampleidx = $1 AND (coalesce($2, '') = '' OR v.regularcode = $2)),
         t10 AS (SELECT * FROM v WHERE v.n <= greatest(1, ceil(coalesce($3, 0) * 0.1))),
         t30 AS (SELECT * FROM v WHERE v.n <= greatest(1, ceil(coalesce($3, 0) * 0.3)))
    SELECT a.*, b.*, c.*
    FROM (SELECT round(coalesce(avg(score1) FILTER (WHERE subjectidx1 <> 0), 0)::numeric, 1)::double precision,
                 round(coalesce(avg(score2) FILTER (WHERE subjectidx2 <> 0), 0)::numeric, 1)::double precision,
                 round(coalesce(avg(score3) FILTER (WHERE subjectidx3 <> 0), 0)::numeric, 1)::double precision,
                 round(coalesce(avg(score4) FILTER (WHERE subjectidx4 <> 0), 0)::numeric, 1)::double precision,
                 round(coalesce(avg(score5) FILTER (WHERE subjectidx5 <> 0), 0)::numeric, 1)::double precision,
                 round(coalesce(avg(scoretotal), 0)::numeric, 1)::double precision FROM v) a,
         (SELECT round(coalesce(avg(score1) FILTER (WHERE subjectidx1 <> 0), 0)::numeric, 1)::double precision,
                 round(coalesce(avg(score2) FILTER (WHERE subjectidx2 <> 0), 0)::numeric, 1)::double precision,
                 round(coalesce(avg(score3) FILTER (WHERE subjectidx3 <> 0), 0)::numeric, 1)::double precision,
                 round(coalesce(avg(score4) FILTER (WHERE subjectidx4 <> 0), 0)::numeric, 1)::double precision,
                 round(coalesce(avg(score5) FILTER (WHERE subjectidx5 <> 0), 0)::numeric, 1)::double precision,
                 round(coalesce(avg(scoretotal), 0)::numeric, 1)::double precision FROM t10) b,
         (SELECT round(coalesce(avg(score1) FILTER (WHERE subjectidx1 <> 0), 0)::numeric, 1)::double precision,
                 round(coalesce(avg(score2) FILTER (WHERE subjectidx2 <> 0), 0)::numeric, 1)::double precision,
                 round(coalesce(avg(score3) FILTER (WHERE subjectidx3 <> 0), 0)::numeric, 1)::double precision,
                 round(coalesce(avg(score4) FILTER (WHERE subjectidx4 <> 0), 0)::numeric, 1)::double precision,
                 round(coalesce(avg(score5) FILTER (WHERE subjectidx5 <> 0), 0)::numeric, 1)::double precision,
                 round(coalesce(avg(scoretotal), 0)::numeric, 1)::double precision FROM t30) c
$$;

-- Examinees of the series ('' = all) per 10-point band (0..10) of their total divided by SubjectCount.
CREATE OR REPLACE FUNCTION sp_regular_example_score_chart1_for_print_report(exampleidx integer, regularcode text DEFAULT '',
                                                                            subjectcount double precision DEFAULT 0)
RETURNS TABLE ("Div" integer, "MemberCount" double precision) LANGUAGE sql AS $$
    SELECT d.div, count(*)::double precision
    FROM (SELECT least(10, greatest(0, floor(v.scoretotal / $3 / 10)))::integer AS div
          FROM vw_regular_example_member v
          WHERE v.exampleidx = $1 AND (coalesce($2, '') = '' OR v.regularcode = $2) AND coalesce($3, 0) > 0) d
    GROUP BY d.div ORDER BY d.div
$$;

-- The member's last six marked exams of the type (in the series, '' = any), oldest first.
CREATE OR REPLACE FUNCTION sp_regular_example_six_round_select_for_example_idx(exampletype integer, regularcode text DEFAULT '',
                                                                               membercode text DEFAULT '')
RETURNS TABLE ("ExampleIdx" integer) LANGUAGE sql AS $$
    SELECT x.exampleidx FROM (
        SELECT v.exampleidx, e.regdate FROM vw_regular_example_member v JOIN tb_regular_example e ON e.exampleidx = v.exampleidx
        WHERE e.exampletype = $1 AND v.membercode = $3 AND (coalesce($2, '') = '' OR v.regularcode = $2)
        ORDER BY e.regdate DESC, v.exampleidx DESC LIMIT 6) x
    ORDER BY x.regdate, x.exampleidx
$$;

-- The member's scores in one exam (no row for ExampleIdx 0 or an exam he did not take).
CREATE OR REPLACE FUNCTION sp_regular_example_six_round_select_for_print_report1(exampletype integer, regularcode text DEFAULT '',
                                                                                 membercode text DEFAULT '', exampleidx integer DEFAULT 0)
RETURNS TABLE ("Score1" double precision, "Score2" double precision, "Score3" double precision, "Score4" double precision,
               "Score5" double precision, "Scoretotal" double precision, "ScoreAVE" double precision) LANGUAGE sql AS $$
    SELECT v.score1, v.score2, v.score3, v.score4, v.score5, v.scoretotal, v.scoreave
    FROM vw_regular_example_member v WHERE v.exampleidx = $4 AND v.membercode = $3
$$;

-- The member's scores in his last six marked exams of the type, oldest first.
CREATE OR REPLACE FUNCTION sp_regular_example_six_round_select_for_print_report2(exampletype integer, regularcode text DEFAULT '',
                                                                                 membercode text DEFAULT '')
RETURNS TABLE ("Score1" double precision, "Score2" double precision, "Score3" double precision, "Score4" double precision,
               "Score5" double precision, "Scoretotal" double precision, "ScoreAVE" double precision) LANGUAGE sql AS $$
    SELECT v.score1, v.score2, v.score3, v.score4, v.score5, v.scoretotal, v.scoreave
    FROM sp_regular_example_six_round_select_for_example_idx($1, $2, $3) x
    JOIN vw_regular_example_member v ON v.exampleidx = x."ExampleIdx" AND v.membercode = $3
$$;

-- The member's answers in one subject against the key.
CREATE OR REPLACE FUNCTION sp_regular_example_answer_marked_select_for_print_report(exampleidx integer, subjectidx integer,
                                                                                    membercode text, regularcode text DEFAULT '')
RETURNS TABLE ("Question" integer, "Answer" integer, "Mark" text, "AnswerText" text, "AnswerTF" boolean) LANGUAGE sql AS $$
    SELECT a.question, a.answer, coalesce(m.mark, ''),
           CASE WHEN m.mark = a.answer::text THEN 'O' ELSE 'X' END, coalesce(m.mark = a.answer::text, false)
    FROM tb_regular_example_answer a
    LEFT JOIN tb_regular_example_mark m
           ON m.exampleidx = a.exampleidx AND m.subjectidx = a.subjectidx AND m.question = a.question AND m.membercode = $3
    WHERE a.exampleidx = $1 AND a.subjectidx = $2
    ORDER BY a.question
$$;

-- Per question of the subject: the share (%) of its examinees of the series ('' = all) who answered right.
CREATE OR REPLACE FUNCTION sp_regular_example_correct_rate_select_for_print_report(exampleidx integer, subjectidx integer,
                                                                                   regularcode text DEFAULT '')
RETURNS TABLE ("Question" integer, "Rate" double precision) LANGUAGE sql AS $$
    SELECT a.question,
           round(coalesce(100.0 * count(*) FILTER (WHERE m.mark = a.answer::text) / nullif(count(m.mark), 0), 0), 1)::double precision
    FROM tb_regular_example_answer a
    LEFT JOIN tb_regular_example_mark m
           ON m.exampleidx = a.exampleidx AND m.subjectidx = a.subjectidx AND m.question = a.question
          AND (coalesce($3, '') = '' OR m.regularcode = $3)
    WHERE a.exampleidx = $1 AND a.subjectidx = $2
    GROUP BY a.question, a.answer
    ORDER BY a.question
$$;
