#!/bin/sh
# Makes the sample database on the local PostgreSQL, anew each time: role sqlwm (password
# sqlwm), database sqlwm, and in the schema sqlwm, named like the role, three small tables
# with primary keys. Run as root, with the server started (service postgresql start).
set -e
su postgres -c "psql -q -v ON_ERROR_STOP=1" <<'SQL'
DROP DATABASE IF EXISTS sqlwm;
DROP ROLE IF EXISTS sqlwm;
CREATE ROLE sqlwm LOGIN PASSWORD 'sqlwm';
CREATE DATABASE sqlwm OWNER sqlwm;
\connect sqlwm
SET ROLE sqlwm;
CREATE SCHEMA sqlwm;
CREATE TABLE sqlwm.shohin (shohin_id integer PRIMARY KEY, shohin_mei varchar(40), tanka numeric(10,2));
CREATE TABLE sqlwm.tokuisaki (tokuisaki_id integer PRIMARY KEY, tokuisaki_mei varchar(40), todofuken varchar(10));
CREATE TABLE sqlwm.uriage (uriage_id integer PRIMARY KEY, uriagebi date, tokuisaki_id integer, shohin_id integer, suryo integer);
INSERT INTO sqlwm.shohin VALUES (1, 'えんぴつ', 80), (2, 'ノート', 150.50), (3, '消しゴム', 60);
INSERT INTO sqlwm.tokuisaki VALUES (1, '山田商店', '東京都'), (2, '鈴木文具', '大阪府');
INSERT INTO sqlwm.uriage VALUES (1, '2026-04-01', 1, 1, 10), (2, '2026-04-02', 1, 2, 5),
  (3, '2026-04-02', 2, 1, 20), (4, '2026-04-03', 2, 3, 8);
SQL
