-- The site database: plain SQL that both SQL Server and MariaDB take.
CREATE TABLE NodeSettings (NodeID INT, NodeName VARCHAR(50), Setting VARCHAR(255));
CREATE TABLE NodeStatus (NodeID INT, StatusTime DATETIME, Status VARCHAR(50));
CREATE TABLE NodeData (NodeID INT, DataTime DATETIME, DataValue VARCHAR(50));
CREATE TABLE DiagnosticData (NodeID INT, DiagnosticTime DATETIME, Data VARCHAR(255));
CREATE TABLE SMSRecipients (Name VARCHAR(50), PhoneNumber VARCHAR(20));
