-- Sample rows for the example (a day of takings, sessions and logs on 15 March 2024): mysql DATABASE < SampleData.sql
INSERT INTO Usergroups VALUES (1,'Adults'),(2,'Kids');
INSERT INTO Users VALUES (1,'anna',1,'2024-03-15 10:00',1),(2,'bob',2,'2024-03-15 11:00',1),(3,'guest1',1,'2024-03-15 12:00',0),(4,'carl',1,'2024-01-01',0);
INSERT INTO Employees VALUES (1,'emp1'),(2,'emp2');
INSERT INTO ProductGroups VALUES (1,'Drinks');
INSERT INTO Products VALUES (1,'Cola',1,2.5,1,1,0,0,3,5,1),(2,'Chips',1,3,1,1,0,0,20,-1,1),(3,'Old gum',1,1,0.5,0,0,0,0,-1,0),(4,'Candy',1,1,0.5,1,0,0,10,-1,0);
INSERT INTO Offers VALUES (1,'Pizza menu',1,10,4,1);
INSERT INTO FinancialTransactions VALUES (1,'2024-03-15 10:30',1,1,1,1,0,15),(2,'2024-03-15 12:00',2,2,1,1,1,20),
  (3,'2024-03-15 13:00',1,1,2,4,0,-7),(4,'2024-03-16 09:00',2,1,1,2,0,30);
INSERT INTO FinancialProducts VALUES (1,1,1,1,'2024-03-15 10:30',2,5,1,0,0,1,0),(2,3,2,1,'2024-03-15 13:00',1,3,0.6,0,0,4,1);
INSERT INTO FinancialOffers VALUES (1,1,1,1,'2024-03-15 10:30',0,10,2,0,0,1,0),(2,3,-1,1,'2024-03-15 13:00',30,4,0,0,0,4,0);
INSERT INTO FinancialTime VALUES (1,2,2,60,20,4,0,0,1);
INSERT INTO ApplicationCategories VALUES (1,'Shooters',1);
INSERT INTO Applications VALUES (1,'Quake',1,1),(2,'Word',1,2);
INSERT INTO StatisticsMain VALUES (1,1,'2024-03-15 10:00',120),(2,2,'2024-03-15 14:00',60);
INSERT INTO StatisticsApplicationDetails VALUES (1,1,1,90),(2,2,2,60),(3,2,1,30);
INSERT INTO StatisticsTraffic VALUES (1,'2024-03-15 10:00',40),(2,'2024-03-15 14:00',60);
INSERT INTO LicenseSetups VALUES (1,'Quake licences');
INSERT INTO LicenseSetupsLog VALUES (1,1,'2024-03-15 15:00'),(2,1,'2024-03-15 16:00');
INSERT INTO ComputerErrorReports VALUES (1,7,'Old error','2024-03-01',1),(2,7,'Mouse broken','2024-03-15',2);
INSERT INTO LogEmployeesWork VALUES (1,1,'2024-03-15 09:00',480);
INSERT INTO Log VALUES (1,'2024-03-15 10:30',1,1,'Bought cola',3,1,10,1),(2,'2024-03-15 11:00',1,2,'Other user',0,1,0,-1);
