-- The program's database. Each user's income table is made by the program itself
-- (Form1.checkandcreatetable), named after the user.
CREATE DATABASE IF NOT EXISTS incometracker_db;
USE incometracker_db;
CREATE TABLE IF NOT EXISTS Users (
    ID int NOT NULL AUTO_INCREMENT,
    Username varchar(255),
    Password varchar(255),
    FirstName varchar(255),
    LastName varchar(255),
    Email varchar(255),
    Currency varchar(255),
    PRIMARY KEY (ID)
);
