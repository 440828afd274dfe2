CREATE TABLE ClientContactType (ID INTEGER PRIMARY KEY, TypeName TEXT, Sort INTEGER, Show INTEGER);
INSERT INTO ClientContactType (ID, TypeName, Sort, Show) VALUES (1, 'Office', 1, 1), (2, 'Mobile', 2, 0), (3, 'Emergency', 3, 1);

-- Permission bits of a user level on a table: 1 add, 2 delete, 4 edit; -2 is the anonymous user level
CREATE TABLE UserLevelPermissions (UserLevelID INTEGER, TableName TEXT, Permission INTEGER, PRIMARY KEY (UserLevelID, TableName));
INSERT INTO UserLevelPermissions VALUES (-2, 'ClientContactType', 7);
