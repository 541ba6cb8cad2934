CREATE TABLE Customers (name TEXT, sal TEXT, addr TEXT, mail TEXT, pur TEXT, md5 TEXT);
CREATE TABLE templates (tempname TEXT, content TEXT, md5 TEXT);
CREATE TABLE Letters (name TEXT, addr TEXT, mail TEXT, content TEXT, status TEXT, md5 TEXT);
