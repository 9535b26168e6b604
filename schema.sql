-- Both databases of Resultdisplay.aspx, the menu entry that every visitor sees and the
-- user that src/Web.config names. Running it again does no harm.
create database if not exists result;
create database if not exists resultnew;

-- The older database: one row per student with six subject slots.
create table if not exists result.subjectmast (
  SubjectCode varchar(10) primary key,
  SubjectDesc varchar(100)
);
create table if not exists result.resultdetl (
  ResYear int, StdRollNo varchar(20), StdName varchar(100), ClassCode varchar(10),
  StdRgnNo varchar(20), StdFName varchar(100), StdMName varchar(100),
  SubCode01 varchar(10), SubCode02 varchar(10), SubCode03 varchar(10),
  SubCode04 varchar(10), SubCode05 varchar(10), SubCode06 varchar(10),
  MaxMarks01 int, MaxMarks02 int, MaxMarks03 int, MaxMarks04 int, MaxMarks05 int, MaxMarks06 int,
  Theory01 int, Theory02 int, Theory03 int, Theory04 int, Theory05 int, Theory06 int,
  Practical01 int, Practical02 int, Practical03 int, Practical04 int, Practical05 int, Practical06 int,
  Total01 int, Total02 int, Total03 int, Total04 int, Total05 int, Total06 int,
  StdTotal int
);
-- The menu that myDataClass.DynamicMenuList returns for a login; '' is every visitor's.
create table if not exists result.menumast (
  Login varchar(50), MenuName varchar(100), MenuUrl varchar(200),
  primary key (Login, MenuUrl)
);
insert ignore into result.menumast values ('', 'Result', 'Resultdisplay.aspx');

-- The newer database: a master row per result and a detail row per subject.
create table if not exists resultnew.resultmast (
  ResultCode varchar(20) primary key, ResultYear int, StudName varchar(100),
  FName varchar(100), MName varchar(100), DOB date, ClassCode varchar(10),
  RegnNo varchar(20), RegnYr int, RollNo varchar(20), ExamYr int,
  CenterCode varchar(10), CenterName varchar(100), SubComCode varchar(10)
);
create table if not exists resultnew.submast (
  SubCode varchar(10) primary key,
  SubDesc varchar(100)
);
create table if not exists resultnew.grademast (
  GradeCode varchar(10) primary key,
  GradeDesc varchar(50)
);
create table if not exists resultnew.resultdetl (
  ResultCode varchar(20), SubCode varchar(10), MaxMarks int, Theory int,
  Practical int, TotMarks int, GradeCode varchar(10)
);

create user if not exists 'resultuser'@'localhost' identified by 'resultpass';
grant select on result.* to 'resultuser'@'localhost';
grant select on resultnew.* to 'resultuser'@'localhost';
