-- OlympicLog database: every table and column that the program reads or writes.
-- Load it with: mariadb -u root < olympiclog.sql
CREATE DATABASE IF NOT EXISTS olympiclog;
CREATE USER IF NOT EXISTS 'olympiclog'@'localhost' IDENTIFIED BY 'olympiclog';
CREATE USER IF NOT EXISTS 'olympiclog'@'127.0.0.1' IDENTIFIED BY 'olympiclog';
GRANT ALL PRIVILEGES ON olympiclog.* TO 'olympiclog'@'localhost';
GRANT ALL PRIVILEGES ON olympiclog.* TO 'olympiclog'@'127.0.0.1';
USE olympiclog;

CREATE TABLE IF NOT EXISTS tblspotinfo (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  diskname VARCHAR(255),
  disktype VARCHAR(50),
  filename VARCHAR(255),
  timemarkin VARCHAR(20),
  timemarkout VARCHAR(20),
  timestart VARCHAR(20),
  `end` VARCHAR(20),
  location VARCHAR(255),
  episode VARCHAR(255),
  shootingday VARCHAR(255),
  scenedescription VARCHAR(255),
  recordtype VARCHAR(255),
  timecode VARCHAR(20),
  duration VARCHAR(20),
  inouttime VARCHAR(20),
  username VARCHAR(255),
  clipname VARCHAR(255),
  stickerdiskname VARCHAR(255),
  kandidaat1 VARCHAR(3),
  kandidaat2 VARCHAR(3),
  kandidaat3 VARCHAR(3),
  kandidaat4 VARCHAR(3),
  kandidaat5 VARCHAR(3),
  kandidaat6 VARCHAR(3),
  kandidaat7 VARCHAR(3),
  kandidaat8 VARCHAR(3),
  kandidaat9 VARCHAR(3),
  kandidaat10 VARCHAR(3),
  kandidaat11 VARCHAR(3),
  kandidaat12 VARCHAR(3),
  kandidaat13 VARCHAR(3),
  kandidaat14 VARCHAR(3),
  kandidaat15 VARCHAR(3),
  kandidaat16 VARCHAR(3),
  extendeddescription TEXT,
  thumbnail LONGBLOB,
  edl VARCHAR(255)
);

CREATE TABLE IF NOT EXISTS tbllocation (location VARCHAR(255) NOT NULL);
CREATE TABLE IF NOT EXISTS tblscene (scenedescription VARCHAR(255) NOT NULL);
CREATE TABLE IF NOT EXISTS tblrecordtype (recordtype VARCHAR(255) NOT NULL);
CREATE TABLE IF NOT EXISTS tblepisode (episode VARCHAR(255) NOT NULL);
CREATE TABLE IF NOT EXISTS tbldaynumber (daynumber VARCHAR(255) NOT NULL);
CREATE TABLE IF NOT EXISTS tblusers (username VARCHAR(255) NOT NULL, password VARCHAR(255));
CREATE TABLE IF NOT EXISTS tbldiskname (diskname VARCHAR(255) NOT NULL, guid VARCHAR(255) NOT NULL, username VARCHAR(255));

CREATE TABLE IF NOT EXISTS tblcandidates (candidateindex INT NOT NULL PRIMARY KEY, candidatename VARCHAR(255));
INSERT IGNORE INTO tblcandidates (candidateindex, candidatename) VALUES
  (0, ''),
  (1, ''),
  (2, ''),
  (3, ''),
  (4, ''),
  (5, ''),
  (6, ''),
  (7, ''),
  (8, ''),
  (9, ''),
  (10, ''),
  (11, ''),
  (12, ''),
  (13, ''),
  (14, ''),
  (15, ''),
  (16, '');
