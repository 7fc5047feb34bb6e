-- Stand-in for the ORCA database, which can't be had: only the tables and columns that the
-- program's SQL reads, with sample rows. Sample day: 2026-12-01 (sryym 202612, day_1).
DROP TABLE IF EXISTS tbl_ptnum, tbl_ptinf, tbl_ptnyuinrrk, tbl_sryact, tbl_sryacct_main, tbl_tensu,
    tbl_srycmt, tbl_jyurrk, tbl_ka, tbl_byoto, tbl_doctor;

CREATE TABLE tbl_ptnum (hospnum integer, ptid bigint, ptnum varchar(20));
CREATE TABLE tbl_ptinf (hospnum integer, ptid bigint, name varchar(50), kananame varchar(50),
    sex char(1), birthday char(8));
CREATE TABLE tbl_ptnyuinrrk (hospnum integer, ptid bigint, btunum char(2), brmnum char(8),
    nyuinymd char(8), taiinymd char(8), tenstuymd char(8));
CREATE TABLE tbl_sryact (hospnum integer, ptid bigint, sryym char(6), nyugaikbn char(1),
    zainum integer, rennum integer, srykbn char(2), sryka char(2), termid varchar(16),
    srycd1 char(9), srysuryo1 numeric, srycd2 char(9), srysuryo2 numeric, srycd3 char(9), srysuryo3 numeric,
    srycd4 char(9), srysuryo4 numeric, srycd5 char(9), srysuryo5 numeric);
CREATE TABLE tbl_sryacct_main (hospnum integer, ptid bigint, sryym char(6), nyugaikbn char(1),
    zainum integer, hkncombi char(4), drcd char(5),
    day_1 integer DEFAULT 0, day_2 integer DEFAULT 0, day_3 integer DEFAULT 0, day_4 integer DEFAULT 0,
    day_5 integer DEFAULT 0, day_6 integer DEFAULT 0, day_7 integer DEFAULT 0, day_8 integer DEFAULT 0,
    day_9 integer DEFAULT 0, day_10 integer DEFAULT 0, day_11 integer DEFAULT 0, day_12 integer DEFAULT 0,
    day_13 integer DEFAULT 0, day_14 integer DEFAULT 0, day_15 integer DEFAULT 0, day_16 integer DEFAULT 0,
    day_17 integer DEFAULT 0, day_18 integer DEFAULT 0, day_19 integer DEFAULT 0, day_20 integer DEFAULT 0,
    day_21 integer DEFAULT 0, day_22 integer DEFAULT 0, day_23 integer DEFAULT 0, day_24 integer DEFAULT 0,
    day_25 integer DEFAULT 0, day_26 integer DEFAULT 0, day_27 integer DEFAULT 0, day_28 integer DEFAULT 0,
    day_29 integer DEFAULT 0, day_30 integer DEFAULT 0, day_31 integer DEFAULT 0);
CREATE TABLE tbl_tensu (srycd char(9), name varchar(100), taniname varchar(20), yukoedymd char(8));
-- Free comments (srycd 810000001) of a prescription line.
CREATE TABLE tbl_srycmt (hospnum integer, ptid bigint, zainum integer, rennum integer, srycd char(9),
    comment varchar(100));
-- Visit history: the doctor of a department, inpatient (nyugaikbn 1) or outpatient (2).
CREATE TABLE tbl_jyurrk (hospnum integer, ptid bigint, sryymd char(8), sryka char(2), nyugaikbn char(1),
    drcd char(5));
CREATE TABLE tbl_ka (kacd char(2), kaname varchar(20));
CREATE TABLE tbl_byoto (btunum char(2), btuname varchar(20));
CREATE TABLE tbl_doctor (drcd char(5), drname varchar(20));

INSERT INTO tbl_ka VALUES ('01', '内科'), ('02', '外科');
INSERT INTO tbl_byoto VALUES ('01', '東病棟'), ('02', '西病棟'), ('03', '南病棟');
INSERT INTO tbl_doctor VALUES ('10001', '医師 一郎'), ('10002', '医師 二郎');

INSERT INTO tbl_ptnum VALUES (1, 1, '00001'), (1, 2, '00002'), (1, 3, '00003'), (1, 4, '00004');
INSERT INTO tbl_ptinf VALUES
    (1, 1, '山田 太郎', 'ヤマダ タロウ', '1', '19450102'),
    (1, 2, '鈴木 花子', 'スズキ ハナコ', '2', '19700102'),
    (1, 3, '田中 次郎', 'タナカ ジロウ', '1', '19900515'),
    (1, 4, '山本 美紀', 'ヤマモト ミキ', '2', '19601010');
-- Patients 1 and 2 in 東病棟, 3 in 西病棟; patient 4 was discharged on 2026-11-25.
INSERT INTO tbl_ptnyuinrrk VALUES
    (1, 1, '01', '01000201', '20261110', '99999999', '99999999'),
    (1, 2, '01', '01000202', '20261115', '99999999', '99999999'),
    (1, 3, '02', '02000301', '20261120', '99999999', '99999999'),
    (1, 4, '02', '02000302', '20261101', '20261125', '99999999');

INSERT INTO tbl_tensu VALUES
    ('620000001', 'ロキソプロフェン錠６０ｍｇ', '錠', '99999999'),
    ('620000002', 'レバミピド錠１００ｍｇ', '錠', '99999999'),
    ('620000003', 'オメプラゾールカプセル２０ｍｇ', 'カプセル', '99999999'),
    ('620000004', 'ケトプロフェンテープ２０ｍｇ', '枚', '99999999'),
    ('620000005', '酸化マグネシウム細粒', 'ｍＬ（ｇ）', '99999999'),
    ('620000006', 'ピコスルファート内用液', 'アンプル', '99999999'),
    ('620000007', 'アムロジピン錠５ｍｇ', '錠', '99999999'),
    ('810000001', '（フリーコメント）', '', '99999999');

-- Patient 1: 内服 (2 drugs and a comment, 3 times), 頓服 (once), 外用 (twice).
-- Patient 2: 内服 twice and 内服 once. Patient 3: 内服 on day 1, and one on day 2 only.
INSERT INTO tbl_sryact VALUES
    (1, 1, '202612', '1', 1, 1, '21', '01', 'T1', '620000001', 3, '620000002', 3, '810000001', 0, NULL, NULL, NULL, NULL),
    (1, 1, '202612', '1', 2, 1, '22', '01', 'T1', '620000003', 1, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL),
    (1, 1, '202612', '1', 3, 1, '23', '01', 'T1', '620000004', 2, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL),
    (1, 2, '202612', '1', 1, 1, '21', '02', 'T1', '620000005', 1.5, '620000006', 1, NULL, NULL, NULL, NULL, NULL, NULL),
    (1, 2, '202612', '1', 2, 1, '21', '02', 'T1', '620000007', 1, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL),
    (1, 3, '202612', '1', 1, 1, '21', '01', 'T1', '620000007', 1, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL),
    (1, 3, '202612', '1', 2, 1, '21', '01', 'T1', '620000002', 2, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL),
    (1, 4, '202612', '1', 1, 1, '21', '02', 'T1', '620000007', 1, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL);
INSERT INTO tbl_sryacct_main (hospnum, ptid, sryym, nyugaikbn, zainum, hkncombi, drcd, day_1, day_2) VALUES
    (1, 1, '202612', '1', 1, '0001', '10001', 3, 3),
    (1, 1, '202612', '1', 2, '0001', '10001', 1, 0),
    (1, 1, '202612', '1', 3, '0001', '10001', 2, 2),
    (1, 2, '202612', '1', 1, '0001', '10002', 2, 2),
    (1, 2, '202612', '1', 2, '0001', '10002', 1, 1),
    (1, 3, '202612', '1', 1, '0001', '10001', 1, 1),
    (1, 3, '202612', '1', 2, '0001', '10001', 0, 2),
    (1, 4, '202612', '1', 1, '0001', '10002', 1, 0);
INSERT INTO tbl_srycmt VALUES (1, 1, 1, 1, '810000001', '毎食後に服用');
-- Patient 1's inpatient doctor on 2026-12-01 is 10001: the outpatient visit and the later change
-- to 10002 don't count.
INSERT INTO tbl_jyurrk VALUES
    (1, 1, '20261110', '01', '1', '10001'),
    (1, 1, '20261130', '01', '2', '10002'),
    (1, 1, '20261205', '01', '1', '10002'),
    (1, 2, '20261115', '02', '1', '10002'),
    (1, 3, '20261120', '01', '1', '10001');
