-- Tables and columns that the commission statement, its lookups and the host read.
-- Plain DDL that SQL Server and PostgreSQL both take. The year tables carry the sYearTag
-- suffix; this schema is for an empty tag.
create table branches (brancode int, brandesc varchar(50));
create table glaccts (brancode int, acctcode varchar(20), acctdesc varchar(100));
create table icitems (itemcode varchar(20), itemdesc varchar(100));
create table icitembrands (brandcode int, branddesc varchar(100));
create table glmast (brancode int, vochtype varchar(3), vochno varchar(20), vochdate date,
  iscancel int, corrcode varchar(20), spercode varchar(20), commcode2 varchar(20),
  commamnt2 numeric(18,2));
create table ictran (brancode int, vochtype varchar(3), vochno varchar(20), vochdate date,
  itemcode varchar(20), brandcode int, drcrsign int, qty numeric(18,3), rate numeric(18,2),
  amount numeric(18,2), discpct numeric(9,2), discamnt numeric(18,2), staxpct numeric(9,2),
  staxamnt numeric(18,2), commpct numeric(9,2), commamnt numeric(18,2),
  commamnt2 numeric(18,2), netamnt numeric(18,2));
