-- The MyEmployees database: the build makes MyEmployees.mdb (an SQLite file) from this text.
-- Dates are kept as 'yyyy-MM-dd HH:mm:ss', the form in which the adapters' parameters arrive.
CREATE TABLE Jobs (JobID INTEGER PRIMARY KEY, Title TEXT);
CREATE TABLE Countries (CountryID INTEGER PRIMARY KEY, Name TEXT);
CREATE TABLE Employees (employeeid INTEGER PRIMARY KEY, lastname TEXT, title INTEGER REFERENCES Jobs (JobID), country INTEGER REFERENCES Countries (CountryID), hiredate DATETIME);

INSERT INTO Jobs (JobID, Title) VALUES (1, 'Sales Representative'), (2, 'Engineer'), (3, 'Accountant'), (4, 'Manager');
INSERT INTO Countries (CountryID, Name) VALUES (1, 'USA'), (2, 'UK'), (3, 'Germany');
INSERT INTO Employees (employeeid, lastname, title, country, hiredate) VALUES
  (1, 'Smith', 1, 1, '2019-03-01 00:00:00'),
  (2, 'Jones', 2, 2, '2020-07-15 00:00:00'),
  (3, 'Brown', 4, 3, NULL),
  (4, 'Taylor', 3, 1, '2018-01-10 00:00:00'),
  (5, 'Wilson', 2, 2, '2021-11-02 00:00:00');
