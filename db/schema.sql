-- The company database: the tables and columns the Trial Balance reads (year tag 2627).
CREATE TABLE branches (brancode INT PRIMARY KEY, brandesc VARCHAR(60));
CREATE TABLE glaccts2627 (brancode INT, acctcode VARCHAR(20), acctdesc VARCHAR(100), PRIMARY KEY (brancode, acctcode));
CREATE TABLE gltran2627 (brancode INT, acctcode VARCHAR(20), vochdate DATE, amount DECIMAL(15,2), drcrsign INT, iscancel INT);
CREATE TABLE gltranlink2627 (brancode INT, vochdate DATE, dracctcode VARCHAR(20), dramount DECIMAL(15,2),
  cracctcode VARCHAR(20), cramount DECIMAL(15,2), iscancel INT);
