-- Academy model, part 2: always-exams (상시시험): the exams, their answer keys, the marks, and the procedures of the
-- list, the register, the marking window, the rank table, the item analysis and the member score report.
-- No schema names: it runs after 10_base.sql with search_path set to the academy's schema.
-- Output columns are quoted in the code's own spelling.
--
-- Rules used below:
--   * a sheet holds the exam's questions in slot order (subject slot 01..05, each subject's questions in order);
--   * a question is right when the mark equals the key ("" no mark and "13" two marks are never right);
--     its 배점 (Score) counts then; a member's subject score is the sum over its questions;
--   * every member with marks in the exam (a taker) sat all its subjects; the total is the sum of the subjects;
--   * ranks: higher score first, ties share the rank (1, 2, 2, 4);
--   * top 10 % / top 30 % averages: the mean of the best ceil(N * 0.1) / ceil(N * 0.3) of the N takers;
--   * the adjusted score (조정점수) of a subject marked ScoreTF is 50 + 10 * (score - mean) / SD over the takers
--     (population SD; 50 when SD is 0), rounded to 0.1; for other subjects it is the raw score.

CREATE TABLE IF NOT EXISTS tb_caldatia (
    exampleidx        serial PRIMARY KEY,
    exampletitle      text NOT NULL DEFAULT '',
    subjectidx01      integer NOT NULL DEFAULT 0,
    subjectidx02      integer NOT NULL DEFAULT 0,
    subjectidx03      integer NOT NULL DEFAULT 0,
    subjectidx04      integer NOT NULL DEFAULT 0,
    subjectidx05      integer NOT NULL DEFAULT 0,
    subjectquestion01 integer NOT NULL DEFAULT 20,
    subjectquestion02 integer NOT NULL DEFAULT 20,
    subjectquestion03 integer NOT NULL DEFAULT 20,
    subjectquestion04 integer NOT NULL DEFAULT 20,
    subjectquestion05 integer NOT NULL DEFAULT 20,
    regdate           timestamp NOT NULL DEFAULT now()
);

-- The answer key: one row per question; Question is the number within the subject. Goes with its exam.
CREATE TABLE IF NOT EXISTS tb_caldatia_answer (
    exampleidx integer NOT NULL REFERENCES tb_caldatia ON DELETE CASCADE,
    subjectidx integer NOT NULL,
    question   integer NOT NULL,
    answer     integer NOT NULL DEFAULT 0,
    score      double precision NOT NULL DEFAULT 0
);
CREATE INDEX IF NOT EXISTS tb_caldatia_answer_ix ON tb_caldatia_answer (exampleidx, subjectidx, question);

-- The marks: one row per member and question. The reference (no cascade) refuses to delete an exam that still
-- has marks, so the list asks for a reset first.
CREATE TABLE IF NOT EXISTS tb_caldatia_mark (
    exampleidx integer NOT NULL REFERENCES tb_caldatia,
    membercode text NOT NULL,
    subjectidx integer NOT NULL,
    question   integer NOT NULL,
    mark       text NOT NULL DEFAULT '',
    regdate    timestamp NOT NULL DEFAULT now()
);
CREATE INDEX IF NOT EXISTS tb_caldatia_mark_ix ON tb_caldatia_mark (exampleidx, membercode);

-- An exam's subject slots in order (empty slots left out), with the subject's name and 조정점수 flag.
CREATE OR REPLACE VIEW vw_caldatia_slot AS
    SELECT c.exampleidx, s.slot::integer AS slot, s.subjectidx, s.questioncount,
           coalesce(j.subjectname, '') AS subjectname, coalesce(j.scoretf, false) AS scoretf
    FROM tb_caldatia c,
         unnest(ARRAY[c.subjectidx01, c.subjectidx02, c.subjectidx03, c.subjectidx04, c.subjectidx05],
                ARRAY[c.subjectquestion01, c.subjectquestion02, c.subjectquestion03, c.subjectquestion04,
                      c.subjectquestion05]) WITH ORDINALITY AS s(subjectidx, questioncount, slot)
         LEFT JOIN tb_caldatia_subject j ON j.subjectidx = s.subjectidx
    WHERE s.subjectidx <> 0;

-- Every taker's graded subjects: raw score and rank, adjusted score and rank, and per member the total, the
-- adjusted total, their ranks and his number of subjects; MemberCount is the exam's number of takers.
CREATE OR REPLACE VIEW vw_caldatia_score AS
    WITH taker AS (
        SELECT DISTINCT k.exampleidx, k.membercode FROM tb_caldatia_mark k
    ), raw AS (
        SELECT t.exampleidx, t.membercode, s.slot, s.subjectidx, s.subjectname, s.scoretf,
               coalesce((SELECT sum(a.score) FROM tb_caldatia_answer a
                         JOIN tb_caldatia_mark k ON k.exampleidx = a.exampleidx AND k.subjectidx = a.subjectidx
                                                AND k.question = a.question AND k.mark = a.answer::text
                         WHERE a.exampleidx = t.exampleidx AND a.subjectidx = s.subjectidx
                           AND k.membercode = t.membercode), 0)::double precision AS score
        FROM taker t JOIN vw_caldatia_slot s ON s.exampleidx = t.exampleidx
    ), adj AS (
        SELECT r.*,
               CASE WHEN r.scoretf
                    THEN round(coalesce(50 + 10 * (r.score - avg(r.score) OVER w) / nullif(stddev_pop(r.score) OVER w, 0),
                                        50)::numeric, 1)::double precision
                    ELSE r.score END AS adjscore,
               rank() OVER (PARTITION BY r.exampleidx, r.slot ORDER BY r.score DESC)::integer AS subjectrank
        FROM raw r
        WINDOW w AS (PARTITION BY r.exampleidx, r.slot)
    ), member AS (
        SELECT a.exampleidx, a.membercode, sum(a.score) AS total, sum(a.adjscore) AS adjtotal,
               count(*)::integer AS subjectcount
        FROM adj a GROUP BY a.exampleidx, a.membercode
    ), memberrank AS (
        SELECT m.*,
               rank() OVER (PARTITION BY m.exampleidx ORDER BY m.total DESC)::integer AS totalrank,
               rank() OVER (PARTITION BY m.exampleidx ORDER BY m.adjtotal DESC)::integer AS adjtotalrank,
               count(*) OVER (PARTITION BY m.exampleidx)::integer AS membercount
        FROM member m
    )
    SELECT a.exampleidx, a.membercode, a.slot, a.subjectidx, a.subjectname, a.scoretf, a.score, a.subjectrank,
           a.adjscore, rank() OVER (PARTITION BY a.exampleidx, a.slot ORDER BY a.adjscore DESC)::integer AS adjrank,
           r.total, r.adjtotal, r.subjectcount, r.totalrank, r.adjtotalrank, r.membercount
    FROM adj a JOIN memberrank r ON r.exampleidx = a.exampleidx AND r.membercode = a.membercode;

-- A share in percent, rounded to 0.1 (0 when there is nobody).
CREATE OR REPLACE FUNCTION caldatia_rate(part bigint, whole bigint)
RETURNS double precision LANGUAGE sql IMMUTABLE AS $$
    SELECT CASE WHEN coalesce($2, 0) = 0 THEN 0 ELSE round(100.0 * $1 / $2, 1)::double precision END
$$;

-- A mean rounded to 0.1 (0 when there is nothing to average).
CREATE OR REPLACE FUNCTION caldatia_round(value double precision)
RETURNS double precision LANGUAGE sql IMMUTABLE AS $$
    SELECT coalesce(round($1::numeric, 1)::double precision, 0)
$$;

-- ---------------------------------------------------------------- list, register, edit
-- frmCaldaTiaList: the exams registered in the date range whose title holds the keyword.
CREATE OR REPLACE FUNCTION sp_caldatia_list_select(startdate timestamp, enddate timestamp, keyword text DEFAULT '')
RETURNS TABLE ("ExampleTitle" text, "SubjectName01" text, "SubjectName02" text, "SubjectName03" text,
               "SubjectName04" text, "SubjectName05" text, "RegDate" timestamp, "ExampleIdx" integer)
LANGUAGE sql AS $$
    SELECT c.exampletitle,
           coalesce((SELECT s.subjectname FROM vw_caldatia_slot s WHERE s.exampleidx = c.exampleidx AND s.slot = 1), ''),
           coalesce((SELECT s.subjectname FROM vw_caldatia_slot s WHERE s.exampleidx = c.exampleidx AND s.slot = 2), ''),
           coalesce((SELECT s.subjectname FROM vw_caldatia_slot s WHERE s.exampleidx = c.exampleidx AND s.slot = 3), ''),
           coalesce((SELECT s.subjectname FROM vw_caldatia_slot s WHERE s.exampleidx = c.exampleidx AND s.slot = 4), ''),
           coalesce((SELECT s.subjectname FROM vw_caldatia_slot s WHERE s.exampleidx = c.exampleidx AND s.slot = 5), ''),
           c.regdate, c.exampleidx
    FROM tb_caldatia c
    WHERE c.regdate BETWEEN $1 AND $2 AND strpos(lower(c.exampletitle), lower(coalesce($3, ''))) > 0
    ORDER BY c.regdate DESC, c.exampleidx DESC
$$;

-- frmCaldaTiaRegister: ExampleIdx 0 inserts, otherwise updates; returns the exam's Idx (0 when there is none).
-- A question count left out is the register's own default, 20 (its counts run from 1 to 200).
CREATE OR REPLACE FUNCTION sp_caldatia_insert_update(exampleidx integer, exampletitle text,
        subjectidx01 integer DEFAULT 0, subjectquestion01 integer DEFAULT 20,
        subjectidx02 integer DEFAULT 0, subjectquestion02 integer DEFAULT 20,
        subjectidx03 integer DEFAULT 0, subjectquestion03 integer DEFAULT 20,
        subjectidx04 integer DEFAULT 0, subjectquestion04 integer DEFAULT 20,
        subjectidx05 integer DEFAULT 0, subjectquestion05 integer DEFAULT 20,
        regdate timestamp DEFAULT now())
RETURNS integer LANGUAGE plpgsql AS $$
DECLARE r integer;
BEGIN
    IF coalesce($1, 0) > 0 THEN
        UPDATE tb_caldatia c
        SET exampletitle = $2, subjectidx01 = $3, subjectquestion01 = $4, subjectidx02 = $5, subjectquestion02 = $6,
            subjectidx03 = $7, subjectquestion03 = $8, subjectidx04 = $9, subjectquestion04 = $10,
            subjectidx05 = $11, subjectquestion05 = $12, regdate = $13
        WHERE c.exampleidx = $1 RETURNING c.exampleidx INTO r;
    ELSE
        INSERT INTO tb_caldatia AS c (exampletitle, subjectidx01, subjectquestion01, subjectidx02, subjectquestion02,
                                      subjectidx03, subjectquestion03, subjectidx04, subjectquestion04,
                                      subjectidx05, subjectquestion05, regdate)
        VALUES ($2, $3, $4, $5, $6, $7, $8, $9, $10, $11, $12, $13) RETURNING c.exampleidx INTO r;
    END IF;
    RETURN coalesce(r, 0);
END $$;

CREATE OR REPLACE FUNCTION sp_caldatia_answer_delete(exampleidx integer)
RETURNS void LANGUAGE sql AS $$
    DELETE FROM tb_caldatia_answer a WHERE a.exampleidx = $1
$$;

CREATE OR REPLACE FUNCTION sp_caldatia_answer_insert(exampleidx integer, question integer, subjectidx integer,
                                                     answer integer DEFAULT 0, score double precision DEFAULT 0)
RETURNS void LANGUAGE sql AS $$
    INSERT INTO tb_caldatia_answer (exampleidx, subjectidx, question, answer, score)
    VALUES ($1, $3, $2, coalesce($4, 0), coalesce($5, 0))
$$;

-- The exam's row; AnswerModTF is true once it has marks (the register then locks subjects and answers).
CREATE OR REPLACE FUNCTION sp_caldatia_select(exampleidx integer)
RETURNS TABLE ("ExampleTitle" text, "SubjectIdx01" integer, "SubjectIdx02" integer, "SubjectIdx03" integer,
               "SubjectIdx04" integer, "SubjectIdx05" integer, "SubjectQuestion01" integer, "SubjectQuestion02" integer,
               "SubjectQuestion03" integer, "SubjectQuestion04" integer, "SubjectQuestion05" integer,
               "RegDate" timestamp, "AnswerModTF" boolean)
LANGUAGE sql AS $$
    SELECT c.exampletitle, c.subjectidx01, c.subjectidx02, c.subjectidx03, c.subjectidx04, c.subjectidx05,
           c.subjectquestion01, c.subjectquestion02, c.subjectquestion03, c.subjectquestion04, c.subjectquestion05,
           c.regdate, EXISTS (SELECT 1 FROM tb_caldatia_mark k WHERE k.exampleidx = c.exampleidx)
    FROM tb_caldatia c WHERE c.exampleidx = $1
$$;

-- One subject's answer key, by question.
CREATE OR REPLACE FUNCTION sp_caldatia_answer_select(exampleidx integer, subjectidx integer)
RETURNS TABLE ("SubjectName" text, "SubjectIdx" integer, "Answer" integer, "Score" double precision)
LANGUAGE sql AS $$
    SELECT coalesce(j.subjectname, ''), a.subjectidx, a.answer, a.score
    FROM tb_caldatia_answer a LEFT JOIN tb_caldatia_subject j ON j.subjectidx = a.subjectidx
    WHERE a.exampleidx = $1 AND a.subjectidx = $2
    ORDER BY a.question
$$;

-- ---------------------------------------------------------------- marking (frmCaldaTiaMark)
-- The answer key in sheet order: the subject slots in turn, each subject's questions in order.
CREATE OR REPLACE FUNCTION sp_caldatia_mark_answer_select(exampleidx integer)
RETURNS TABLE ("SubjectIdx" integer, "Question" integer, "Answer" integer)
LANGUAGE sql AS $$
    SELECT a.subjectidx, a.question, a.answer
    FROM tb_caldatia_answer a JOIN vw_caldatia_slot s ON s.exampleidx = a.exampleidx AND s.subjectidx = a.subjectidx
    WHERE a.exampleidx = $1
    ORDER BY s.slot, a.question
$$;

-- Stores one sheet: Marks is the sheet's marks joined by commas, in sheet order. A member's earlier marks of
-- this exam are replaced.
CREATE OR REPLACE FUNCTION sp_caldatia_mark_insert(exampleidx integer, membercode text, marks text DEFAULT '')
RETURNS void LANGUAGE plpgsql AS $$
DECLARE m text[] := string_to_array(coalesce(marks, ''), ',');
BEGIN
    DELETE FROM tb_caldatia_mark k WHERE k.exampleidx = $1 AND k.membercode = $2;
    INSERT INTO tb_caldatia_mark (exampleidx, membercode, subjectidx, question, mark)
    SELECT $1, $2, q.subjectidx, q.question, coalesce(trim(m[q.pos]), '')
    FROM (SELECT a.subjectidx, a.question, row_number() OVER (ORDER BY s.slot, a.question)::integer AS pos
          FROM tb_caldatia_answer a JOIN vw_caldatia_slot s ON s.exampleidx = a.exampleidx AND s.subjectidx = a.subjectidx
          WHERE a.exampleidx = $1) q;
END $$;

-- frmMemberInfo: the always-exams in the date range that the member has marks in.
CREATE OR REPLACE FUNCTION sp_member_caldatia_list(startdate timestamp, enddate timestamp, membercode text)
RETURNS TABLE ("ExampleIdx" integer, "ExampleTitle" text, "RegDate" timestamp) LANGUAGE sql AS $$
    SELECT c.exampleidx, c.exampletitle, c.regdate FROM tb_caldatia c
    WHERE c.regdate BETWEEN $1 AND $2
      AND EXISTS (SELECT 1 FROM tb_caldatia_mark k WHERE k.exampleidx = c.exampleidx AND k.membercode = $3)
    ORDER BY c.regdate DESC, c.exampleidx DESC
$$;

-- ---------------------------------------------------------------- rank table
CREATE OR REPLACE FUNCTION sp_caldatia_select_for_print_ranktable(exampleidx integer)
RETURNS TABLE ("SubjectName01" text, "SubjectName02" text, "SubjectName03" text, "SubjectName04" text,
               "SubjectName05" text, "MemberCount" integer, "ExampleTitle" text, "RegDate" timestamp)
LANGUAGE sql AS $$
    SELECT l."SubjectName01", l."SubjectName02", l."SubjectName03", l."SubjectName04", l."SubjectName05",
           (SELECT count(DISTINCT k.membercode) FROM tb_caldatia_mark k WHERE k.exampleidx = l."ExampleIdx")::integer,
           l."ExampleTitle", l."RegDate"
    FROM sp_caldatia_list_select('-infinity', 'infinity', '') l WHERE l."ExampleIdx" = $1
$$;

-- One row per taker in rank order: the subjects by slot, the total, the mean over the subjects and the rank;
-- adjusted = true puts the adjusted scores (and the ranks by them) in place of the raw ones.
CREATE OR REPLACE FUNCTION caldatia_ranktable(exampleidx integer, adjusted boolean)
RETURNS TABLE ("MemberName" text, "MemberCode" text, "MemberSex" text,
               "Score1" double precision, "Rank1" integer, "Score2" double precision, "Rank2" integer,
               "Score3" double precision, "Rank3" integer, "Score4" double precision, "Rank4" integer,
               "Score5" double precision, "Rank5" integer,
               "TotalScore" double precision, "AVE" double precision, "TotalRank" integer, "MemberCount" integer)
LANGUAGE sql AS $$
    SELECT coalesce(m.membername, ''), v.membercode, coalesce(m.membersex, ''),
           max(v.sc) FILTER (WHERE v.slot = 1), max(v.rk) FILTER (WHERE v.slot = 1),
           max(v.sc) FILTER (WHERE v.slot = 2), max(v.rk) FILTER (WHERE v.slot = 2),
           max(v.sc) FILTER (WHERE v.slot = 3), max(v.rk) FILTER (WHERE v.slot = 3),
           max(v.sc) FILTER (WHERE v.slot = 4), max(v.rk) FILTER (WHERE v.slot = 4),
           max(v.sc) FILTER (WHERE v.slot = 5), max(v.rk) FILTER (WHERE v.slot = 5),
           max(v.tot), round((max(v.tot) / max(v.subjectcount))::numeric, 1)::double precision,
           max(v.totrk), max(v.membercount)
    FROM (SELECT s.membercode, s.slot, s.subjectcount, s.membercount,
                 CASE WHEN $2 THEN s.adjscore ELSE s.score END AS sc,
                 CASE WHEN $2 THEN s.adjrank ELSE s.subjectrank END AS rk,
                 CASE WHEN $2 THEN s.adjtotal ELSE s.total END AS tot,
                 CASE WHEN $2 THEN s.adjtotalrank ELSE s.totalrank END AS totrk
          FROM vw_caldatia_score s WHERE s.exampleidx = $1) v
    LEFT JOIN tb_member m ON m.membercode = v.membercode
    GROUP BY v.membercode, m.membername, m.membersex
    ORDER BY max(v.totrk), v.membercode
$$;

CREATE OR REPLACE FUNCTION sp_caldatia_score_select_for_print_ranktable(exampleidx integer)
RETURNS TABLE ("MemberName" text, "MemberCode" text, "MemberSex" text,
               "Score1" double precision, "Rank1" integer, "Score2" double precision, "Rank2" integer,
               "Score3" double precision, "Rank3" integer, "Score4" double precision, "Rank4" integer,
               "Score5" double precision, "Rank5" integer,
               "TotalScore" double precision, "AVE" double precision, "TotalRank" integer, "MemberCount" integer)
LANGUAGE sql AS $$ SELECT * FROM caldatia_ranktable($1, false) $$;

-- The same with adjusted scores for the subjects marked 조정점수, ranked by them.
CREATE OR REPLACE FUNCTION sp_caldatia_std_select_for_print_ranktable(exampleidx integer)
RETURNS TABLE ("MemberName" text, "MemberCode" text, "MemberSex" text,
               "Score1" double precision, "Rank1" integer, "Score2" double precision, "Rank2" integer,
               "Score3" double precision, "Rank3" integer, "Score4" double precision, "Rank4" integer,
               "Score5" double precision, "Rank5" integer,
               "TotalScore" double precision, "AVE" double precision, "TotalRank" integer, "MemberCount" integer)
LANGUAGE sql AS $$ SELECT * FROM caldatia_ranktable($1, true) $$;

-- ---------------------------------------------------------------- item analysis (문항 분석표)
CREATE OR REPLACE FUNCTION sp_caldatia_subject_select_for_print_answertable(exampleidx integer)
RETURNS TABLE ("SubjectName" text, "SubjectIdx" integer) LANGUAGE sql AS $$
    SELECT s.subjectname, s.subjectidx FROM vw_caldatia_slot s WHERE s.exampleidx = $1 ORDER BY s.slot
$$;

-- The exam, its number of takers and the subject's average score.
CREATE OR REPLACE FUNCTION sp_caldatia_select_for_answertable(exampleidx integer, subjectidx integer)
RETURNS TABLE ("ExampleTitle" text, "ExamMemberCount" integer, "RegDate" timestamp, "SubjectName" text,
               "ScoreAve" double precision)
LANGUAGE sql AS $$
    SELECT c.exampletitle,
           (SELECT count(DISTINCT k.membercode) FROM tb_caldatia_mark k WHERE k.exampleidx = c.exampleidx)::integer,
           c.regdate,
           coalesce((SELECT j.subjectname FROM tb_caldatia_subject j WHERE j.subjectidx = $2), ''),
           caldatia_round((SELECT avg(v.score) FROM vw_caldatia_score v WHERE v.exampleidx = $1 AND v.subjectidx = $2))
    FROM tb_caldatia c WHERE c.exampleidx = $1
$$;

-- Per question: the key, the most chosen wrong option ('' when none), the % of takers choosing each option 1..5
-- and the % answering right.
CREATE OR REPLACE FUNCTION sp_caldatia_answertable_select_for_print(exampleidx integer, subjectidx integer)
RETURNS TABLE ("Question" integer, "Answer" integer, "Marked" text, "Answer1" double precision,
               "Answer2" double precision, "Answer3" double precision, "Answer4" double precision,
               "Answer5" double precision, "CorrectRate" double precision)
LANGUAGE sql AS $$
    SELECT a.question, a.answer,
           coalesce((SELECT w.mark FROM tb_caldatia_mark w
                     WHERE w.exampleidx = a.exampleidx AND w.subjectidx = a.subjectidx AND w.question = a.question
                       AND w.mark IN ('1', '2', '3', '4', '5') AND w.mark <> a.answer::text
                     GROUP BY w.mark ORDER BY count(*) DESC, w.mark LIMIT 1), ''),
           caldatia_rate(count(k.mark) FILTER (WHERE k.mark = '1'), n.n),
           caldatia_rate(count(k.mark) FILTER (WHERE k.mark = '2'), n.n),
           caldatia_rate(count(k.mark) FILTER (WHERE k.mark = '3'), n.n),
           caldatia_rate(count(k.mark) FILTER (WHERE k.mark = '4'), n.n),
           caldatia_rate(count(k.mark) FILTER (WHERE k.mark = '5'), n.n),
           caldatia_rate(count(k.mark) FILTER (WHERE k.mark = a.answer::text), n.n)
    FROM tb_caldatia_answer a
    CROSS JOIN (SELECT count(DISTINCT x.membercode) AS n FROM tb_caldatia_mark x WHERE x.exampleidx = $1) n
    LEFT JOIN tb_caldatia_mark k ON k.exampleidx = a.exampleidx AND k.subjectidx = a.subjectidx AND k.question = a.question
    WHERE a.exampleidx = $1 AND a.subjectidx = $2
    GROUP BY a.exampleidx, a.subjectidx, a.question, a.answer, n.n
    ORDER BY a.question
$$;

-- ---------------------------------------------------------------- member score report and batch print
CREATE OR REPLACE FUNCTION sp_caldatia_select_for_membercode_print(exampleidx integer)
RETURNS TABLE ("MemberCode" text) LANGUAGE sql AS $$
    SELECT DISTINCT k.membercode FROM tb_caldatia_mark k WHERE k.exampleidx = $1 ORDER BY 1
$$;

-- The member's results, one row per subject in slot order: his score, rank and adjusted score, the averages of
-- all takers, of the top 10 % and of the top 30 %; the Total* columns (the same on every row) for his total.
CREATE OR REPLACE FUNCTION sp_caldatia_select_for_print_report(exampleidx integer, membercode text)
RETURNS TABLE ("ExampleTitle" text, "RegDate" timestamp, "MemberName" text, "GroupName" text, "MemberCount" integer,
               "SubjectIdx" integer, "SubjectName" text, "ScoreTF" boolean, "QuestionCount" integer,
               "Score" double precision, "Rank" integer, "AdjScore" double precision, "AveAll" double precision,
               "AveTop10" double precision, "AveTop30" double precision, "TotalScore" double precision,
               "TotalRank" integer, "AdjTotal" double precision, "TotalAveAll" double precision,
               "TotalAveTop10" double precision, "TotalAveTop30" double precision)
LANGUAGE sql AS $$
    WITH s AS (
        SELECT v.*, row_number() OVER (PARTITION BY v.slot ORDER BY v.score DESC) AS pos
        FROM vw_caldatia_score v WHERE v.exampleidx = $1
    ), subj AS (
        SELECT s.slot, avg(s.score) AS aveall,
               avg(s.score) FILTER (WHERE s.pos <= ceil(s.membercount * 0.1)) AS top10,
               avg(s.score) FILTER (WHERE s.pos <= ceil(s.membercount * 0.3)) AS top30
        FROM s GROUP BY s.slot
    ), tot AS (
        SELECT avg(t.total) AS aveall,
               avg(t.total) FILTER (WHERE t.pos <= ceil(t.membercount * 0.1)) AS top10,
               avg(t.total) FILTER (WHERE t.pos <= ceil(t.membercount * 0.3)) AS top30
        FROM (SELECT DISTINCT s.membercode, s.total, s.membercount,
                     dense_rank() OVER (ORDER BY s.total DESC, s.membercode) AS pos FROM s) t
    )
    SELECT c.exampletitle, c.regdate, coalesce(m.membername, ''), coalesce(g.groupname, ''), s.membercount,
           s.subjectidx, s.subjectname, s.scoretf, l.questioncount, s.score, s.subjectrank, s.adjscore,
           caldatia_round(subj.aveall), caldatia_round(subj.top10), caldatia_round(subj.top30),
           s.total, s.totalrank, s.adjtotal,
           caldatia_round(tot.aveall), caldatia_round(tot.top10), caldatia_round(tot.top30)
    FROM s
    JOIN subj ON subj.slot = s.slot
    CROSS JOIN tot
    JOIN tb_caldatia c ON c.exampleidx = s.exampleidx
    JOIN vw_caldatia_slot l ON l.exampleidx = s.exampleidx AND l.slot = s.slot
    LEFT JOIN tb_member m ON m.membercode = s.membercode
    LEFT JOIN tb_member_group g ON g.groupidx = m.membergroup
    WHERE s.membercode = $2
    ORDER BY s.slot
$$;

-- How many takers have a mean (total / SubjectCount) in each 10-point band: Div 0 = 0..9.9, …, 10 = 100.
CREATE OR REPLACE FUNCTION sp_caldatia_score_chart1_for_print_report(exampleidx integer, subjectcount integer DEFAULT 1)
RETURNS TABLE ("Div" integer, "MemberCount" integer) LANGUAGE sql AS $$
    SELECT least(floor(t.total / greatest(coalesce($2, 1), 1) / 10), 10)::integer, count(*)::integer
    FROM (SELECT DISTINCT v.membercode, v.total FROM vw_caldatia_score v WHERE v.exampleidx = $1) t
    GROUP BY 1 ORDER BY 1
$$;

-- The member's sheet against the key, per question of the subject: O right, X wrong.
CREATE OR REPLACE FUNCTION sp_caldatia_answer_mark_select_for_print_report(exampleidx integer, subjectidx integer,
                                                                           membercode text)
RETURNS TABLE ("Question" integer, "Answer" integer, "Mark" text, "AnswerText" text, "AnswerTF" boolean)
LANGUAGE sql AS $$
    SELECT a.question, a.answer, coalesce(k.mark, ''),
           CASE WHEN k.mark = a.answer::text THEN 'O' ELSE 'X' END, coalesce(k.mark = a.answer::text, false)
    FROM tb_caldatia_answer a
    LEFT JOIN tb_caldatia_mark k ON k.exampleidx = a.exampleidx AND k.subjectidx = a.subjectidx
                                AND k.question = a.question AND k.membercode = $3
    WHERE a.exampleidx = $1 AND a.subjectidx = $2
    ORDER BY a.question
$$;

-- Per question of the subject: the % of takers answering right.
CREATE OR REPLACE FUNCTION sp_caldatia_correct_rate_select_for_print_report(exampleidx integer, subjectidx integer)
RETURNS TABLE ("Question" integer, "Rate" double precision) LANGUAGE sql AS $$
    SELECT t."Question", t."CorrectRate" FROM sp_caldatia_answertable_select_for_print($1, $2) t
$$;
