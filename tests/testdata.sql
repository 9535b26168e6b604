-- Rows of the tests' own, loaded into both databases after schema.sql. Running it again does no harm.
delete from result.subjectmast where SubjectCode like 'T%';
delete from result.resultdetl where StdRollNo like '9%';
insert into result.subjectmast values ('T1','English'),('T2','Hindi'),('T3','Mathematics'),('T4','Science'),('T5','Social Science'),('T6','Computer');
-- 9101: complete in the older database for 2019 and Class - X. 9102: for 2023 and Class - X, but its
-- sixth subject code is missing from subjectmast.
insert into result.resultdetl values
  (2019,'9101','Asha Verma','001','R9101','Ravi Verma','Meena Verma','T1','T2','T3','T4','T5','T6',
   100,100,100,100,100,100, 61,62,63,64,65,66, 11,12,13,14,15,16, 72,74,76,78,80,82, 462),
  (2023,'9102','Old Row','001','R9102','Old Father','Old Mother','T1','T2','T3','T4','T5','TX',
   100,100,100,100,100,100, 50,50,50,50,50,50, 10,10,10,10,10,10, 60,60,60,60,60,60, 360);

delete from resultnew.resultmast where ResultCode like 'T%';
delete from resultnew.resultdetl where ResultCode like 'T%';
delete from resultnew.submast where SubCode like 'T%';
delete from resultnew.grademast where GradeCode like 'T%';
insert into resultnew.submast values ('T1','Physics'),('T2','Chemistry');
insert into resultnew.grademast values ('TA','A1'),('TB','B2');
-- 9201 is only in the newer database, for 2024 and Class - XII; 9102 is there for 2023 and Class - X,
-- 9101 for 2024 and Class - X.
insert into resultnew.resultmast values
  ('T9201',2024,'Kiran Rao','Mohan Rao','Sita Rao','2006-05-01','002','N9201',2022,'9201',2024,'C1','Centre One','S1'),
  ('T9102',2023,'New Row','New Father','New Mother','2005-05-01','001','N9102',2021,'9102',2023,'C1','Centre One','S1'),
  ('T9101',2024,'Later Row','Later Father','Later Mother','2008-05-01','001','N9101',2022,'9101',2024,'C1','Centre One','S1');
insert into resultnew.resultdetl values
  ('T9201','T1',100,70,25,95,'TA'),('T9201','T2',100,55,20,75,'TB'),('T9102','T1',100,40,20,60,'TB');
