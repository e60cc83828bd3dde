-- The two databases of MainPLayer and the login that FLoading's designer names
-- (lbl_user / lbl_pass). db_torsatra is db1 (songs, rooms, queues), db_karaoke is db2 (billing).
-- Load with: mysql < db/schema.sql

CREATE DATABASE IF NOT EXISTS db_torsatra CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS db_karaoke CHARACTER SET utf8mb4;

CREATE USER IF NOT EXISTS 'karaoke'@'localhost' IDENTIFIED BY 'YOUR_DB_PASSWORD';
CREATE USER IF NOT EXISTS 'karaoke'@'127.0.0.1' IDENTIFIED BY 'YOUR_DB_PASSWORD';
GRANT ALL PRIVILEGES ON db_torsatra.* TO 'karaoke'@'localhost', 'karaoke'@'127.0.0.1';
GRANT ALL PRIVILEGES ON db_karaoke.* TO 'karaoke'@'localhost', 'karaoke'@'127.0.0.1';

USE db_torsatra;

-- Read by index: 1 outlet, 2 ipserver_1, 3 ipserver_2 (the outlet serial).
CREATE TABLE IF NOT EXISTS t_setup (
  brand       VARCHAR(50)  NOT NULL DEFAULT '',
  outlet      VARCHAR(100) NOT NULL DEFAULT '',
  ipserver_1  VARCHAR(64)  NOT NULL DEFAULT '',
  ipserver_2  VARCHAR(64)  NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS t_category (
  cat_id    INT          NOT NULL PRIMARY KEY,  -- 1 is "all" in every list query
  cat_name  VARCHAR(50)  NOT NULL
);

CREATE TABLE IF NOT EXISTS t_lagu (
  lagu_id   INT          NOT NULL AUTO_INCREMENT PRIMARY KEY,
  title1    VARCHAR(150) NOT NULL DEFAULT '',
  title2    VARCHAR(150) NOT NULL DEFAULT '',
  singer1   VARCHAR(150) NOT NULL DEFAULT '',
  singer2   VARCHAR(150) NOT NULL DEFAULT '',
  path      VARCHAR(255) NOT NULL,               -- played as \\server\lagu + path
  vol       INT          NOT NULL DEFAULT 50,
  vocal     VARCHAR(2)   NOT NULL DEFAULT 'ST',  -- ST, L or R
  category  INT          NOT NULL DEFAULT 1,     -- t_category.cat_id
  hits      TINYINT      NOT NULL DEFAULT 0,     -- not TINYINT(1), which reads back as Boolean
  popular   INT          NOT NULL DEFAULT 0,
  KEY ix_title1 (title1), KEY ix_title2 (title2),
  KEY ix_singer1 (singer1), KEY ix_singer2 (singer2), KEY ix_category (category)
);

CREATE TABLE IF NOT EXISTS t_movie (
  movie_id  INT          NOT NULL AUTO_INCREMENT PRIMARY KEY,
  title     VARCHAR(150) NOT NULL DEFAULT '',
  artist    VARCHAR(150) NOT NULL DEFAULT '',
  path      VARCHAR(255) NOT NULL,
  vol       INT          NOT NULL DEFAULT 50,
  category  INT          NOT NULL DEFAULT 1
);

-- One row per room terminal (room_name = the computer's name). The code reads the row by
-- column index (0, 1, 4, 7, 8, 9, 10, 14), so the order of the columns matters; the
-- reserved columns are not read.
CREATE TABLE IF NOT EXISTS t_room (
  room_id         INT          NOT NULL PRIMARY KEY,     -- 0
  room_cat        SMALLINT     NOT NULL DEFAULT 0,       -- 1
  room_name       VARCHAR(64)  NOT NULL,                 -- 2
  reserved_3      VARCHAR(64)  NULL,                     -- 3
  room_condition  VARCHAR(16)  NOT NULL DEFAULT 'tutup', -- 4 active, tutup, welcome, desktop, restart, shutdown
  reserved_5      VARCHAR(64)  NULL,                     -- 5
  reserved_6      VARCHAR(64)  NULL,                     -- 6
  lagu_id         BIGINT       NOT NULL DEFAULT 0,       -- 7 song of the remote's command
  id_remote       INT          NOT NULL DEFAULT 0,       -- 8 the remote's command
  qr_pass         VARCHAR(20)  NOT NULL DEFAULT '0',     -- 9 QR pairing password, "0" for none
  jual            SMALLINT     NOT NULL DEFAULT 0,       -- 10
  reserved_11     VARCHAR(64)  NULL,                     -- 11
  reserved_12     VARCHAR(64)  NULL,                     -- 12
  reserved_13     VARCHAR(64)  NULL,                     -- 13
  kirim_lagu      VARCHAR(255) NOT NULL DEFAULT '',      -- 14 song path pushed to the room
  UNIQUE KEY ux_room_name (room_name)
);

-- The room's queue. The grids read cells 0 to 9 by index, so the first ten columns keep
-- this order.
CREATE TABLE IF NOT EXISTS t_playlist (
  singer1      VARCHAR(150) NOT NULL DEFAULT '',   -- 0
  title1       VARCHAR(150) NOT NULL DEFAULT '',   -- 1
  path         VARCHAR(255) NOT NULL,              -- 2
  vol          INT          NOT NULL DEFAULT 50,   -- 3
  vocal        VARCHAR(2)   NOT NULL DEFAULT 'ST', -- 4
  category     INT          NOT NULL DEFAULT 1,    -- 5
  hits         TINYINT      NOT NULL DEFAULT 0,    -- 6
  popular      INT          NOT NULL DEFAULT 0,    -- 7
  lagu_id      INT          NOT NULL,              -- 8
  playlist_id  INT          NOT NULL AUTO_INCREMENT PRIMARY KEY, -- 9
  room_id      INT          NOT NULL,
  seq_id       INT          NOT NULL DEFAULT 0,
  KEY ix_room_seq (room_id, seq_id)
);

-- A member's saved songs.
CREATE TABLE IF NOT EXISTS t_pmember (
  pmember_id  INT          NOT NULL AUTO_INCREMENT PRIMARY KEY,
  id_member   VARCHAR(20)  NOT NULL,               -- db_karaoke.mst_member.cmember_id
  lagu_id     INT          NOT NULL,
  KEY ix_member (id_member)
);

-- One row per song played (not movies), for the royalty count.
CREATE TABLE IF NOT EXISTS t_royalti (
  royalti_id  INT          NOT NULL AUTO_INCREMENT PRIMARY KEY,
  lagu_id     INT          NOT NULL,
  room_id     INT          NOT NULL,
  path        VARCHAR(255) NOT NULL DEFAULT '',
  play_time   DATETIME     NOT NULL DEFAULT CURRENT_TIMESTAMP,
  KEY ix_lagu (lagu_id)
);

INSERT INTO t_setup (brand, outlet, ipserver_1, ipserver_2)
SELECT 'Att', 'KARAOKE', 'localhost', 'localhost' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM t_setup);

USE db_karaoke;

CREATE TABLE IF NOT EXISTS mst_runtext (
  runtext_desc VARCHAR(255) NOT NULL DEFAULT ''
);

-- One row per room (croom_name = the computer's name).
CREATE TABLE IF NOT EXISTS mst_trxroom (
  croom_name     VARCHAR(64)  NOT NULL PRIMARY KEY,
  cguest_name    VARCHAR(100) NULL,
  dstart_time    DATETIME     NOT NULL DEFAULT CURRENT_TIMESTAMP,
  cbooking_time  INT          NOT NULL DEFAULT 0,  -- hours
  cextra_time    INT          NOT NULL DEFAULT 0,  -- hours
  cbonus_time    INT          NOT NULL DEFAULT 0,  -- minutes
  lcheckin       TINYINT      NOT NULL DEFAULT 0   -- 0 not checked in, 1 checked in
);

CREATE TABLE IF NOT EXISTS mst_member (
  cmember_id    VARCHAR(20)  NOT NULL PRIMARY KEY,
  cmember_name  VARCHAR(100) NULL
);

CREATE TABLE IF NOT EXISTS t_call_waiter (
  id          INT          NOT NULL AUTO_INCREMENT PRIMARY KEY,
  room_name   VARCHAR(64)  NOT NULL,
  status      INT          NOT NULL DEFAULT 0,
  panggilan   INT          NOT NULL DEFAULT 1,   -- 2 calls the technician
  created_at  TIMESTAMP    NOT NULL DEFAULT CURRENT_TIMESTAMP
);

-- A guest's suggestion typed in FSaran, with the room's name (the computer's name).
CREATE TABLE IF NOT EXISTS t_saran (
  id          INT          NOT NULL AUTO_INCREMENT PRIMARY KEY,
  room_name   VARCHAR(64)  NOT NULL,
  saran       VARCHAR(255) NOT NULL DEFAULT '',
  created_at  TIMESTAMP    NOT NULL DEFAULT CURRENT_TIMESTAMP
);
