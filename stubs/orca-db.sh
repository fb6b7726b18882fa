#!/usr/bin/env bash
# Stand-in for ORCA's database (ORCA is the host program and is not rebuilt): starts Debian's
# PostgreSQL on this machine, lets the role orca log in to the database orca from 127.0.0.1, and
# loads only the tables and columns that the program reads, with a few rows. Running it again
# reloads the same rows; the sryym months are set from the day it runs.
set -euo pipefail
ver=$(ls /etc/postgresql | sort -n | tail -n 1)
hba=/etc/postgresql/$ver/main/pg_hba.conf
rule='host orca orca 127.0.0.1/32 trust'
grep -qxF "$rule" "$hba" || sed -i "1i $rule" "$hba"
pg_ctlcluster "$ver" main status >/dev/null || pg_ctlcluster "$ver" main start
pg_ctlcluster "$ver" main reload
as_postgres() { runuser -u postgres -- psql -qtAc "$1"; }
[ "$(as_postgres "SELECT 1 FROM pg_roles WHERE rolname='orca'")" = 1 ] || as_postgres "CREATE ROLE orca LOGIN"
[ "$(as_postgres "SELECT 1 FROM pg_database WHERE datname='orca'")" = 1 ] || as_postgres "CREATE DATABASE orca OWNER orca ENCODING 'UTF8' TEMPLATE template0"
psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U orca orca <<'SQL'
DROP TABLE IF EXISTS tbl_ptnum, tbl_ptinf, tbl_sryact, tbl_tensu;
CREATE TABLE tbl_ptnum (ptid integer, ptnum varchar(20));
CREATE TABLE tbl_ptinf (ptid integer, kananame varchar(100), name varchar(100), sex char(1), birthday char(8));
CREATE TABLE tbl_sryact (ptid integer, sryym char(6), srycd1 char(9), srycd2 char(9), srycd3 char(9), srycd4 char(9), srycd5 char(9));
CREATE TABLE tbl_tensu (srycd char(9), name varchar(100), kananame varchar(100), keikasochiymd char(8));
INSERT INTO tbl_ptnum VALUES (1, '00001'), (2, '00012'), (3, '00103'), (4, '00021'), (5, '00032');
INSERT INTO tbl_ptinf VALUES
  (1, 'ヤマダ タロウ', '山田 太郎', '1', '19700102'),
  (2, 'サトウ ハナコ', '佐藤 花子', '2', '19890108'),
  (3, 'スズキ ミク', '鈴木 未来', '2', '20190501'),
  (4, 'タナカ イチロウ', '田中 一郎', '1', '19250315'),
  (5, 'イトウ サクラ', '伊藤 さくら', '2', '20000229');
INSERT INTO tbl_tensu VALUES
  ('620000001', 'アムロ錠５ｍｇ', 'アムロジョウ', '20270331'),
  ('620000002', 'ビソプ錠２．５ｍｇ', 'ビソプジョウ', '20270331'),
  ('620000003', 'カルボ細粒１０％', 'カルボサイリュウ', '20270930'),
  ('620000004', 'ロキソ錠６０ｍｇ', 'ロキソジョウ', '99999999'),
  ('620000005', 'ムコス錠１００ｍｇ', 'ムコスジョウ', '00000000'),
  ('620000006', 'ガスタ錠１０ｍｇ', 'ガスタジョウ', '');
-- m is how many months before this month the drugs were given.
INSERT INTO tbl_sryact SELECT ptid, to_char(date_trunc('month', current_date) - make_interval(months => m), 'YYYYMM'), c1, c2, c3, c4, c5
FROM (VALUES
  (1, 0, '620000001', '620000004', NULL, NULL, NULL),
  (2, 1, '620000005', '620000002', NULL, NULL, NULL),
  (3, 2, '620000006', NULL, '620000001', NULL, NULL),
  (4, 3, '620000004', NULL, NULL, '620000002', NULL),
  (5, 4, '620000004', NULL, NULL, NULL, '620000001'),
  (1, 6, '620000004', '620000003', NULL, NULL, NULL),
  (2, 12, NULL, NULL, '620000003', NULL, NULL),
  (3, 24, '620000002', NULL, NULL, NULL, NULL)
) AS r(ptid, m, c1, c2, c3, c4, c5);
SQL
echo "ORCA stand-in database ready on 127.0.0.1:5432 (database orca, user orca)"
