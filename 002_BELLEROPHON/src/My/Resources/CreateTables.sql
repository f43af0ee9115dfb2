-- CreateTables: declared in My.Resources but not run by SetupDatabase; the tables are in CreateSystemTables and the edition scripts.
USE [BELLHELPDESK]
GO
