-- CreateDefaultData: declared in My.Resources but not run by SetupDatabase; the data are in CreateSystemData and the edition scripts.
USE [BELLHELPDESK]
GO
