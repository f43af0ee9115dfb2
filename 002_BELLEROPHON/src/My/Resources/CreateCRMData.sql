USE [BELLHELPDESK]
GO
INSERT INTO [dbo].[agAlertPriority] ([sysPriorityID], [Priority]) VALUES (1, 'High'), (2, 'Medium'), (3, 'Low')
GO
INSERT INTO [dbo].[agStatus] ([sStatus]) VALUES ('Open'), ('Started'), ('Finished'), ('Closed')
GO
INSERT INTO [dbo].[s3TITLES] ([TITLE]) VALUES ('Mr'), ('Mrs'), ('Miss'), ('Ms'), ('Dr')
GO
INSERT INTO [dbo].[s3COUNTRYCODES] ([SYSID], [cCODE], [cHOMECODE]) VALUES (1, 'UK', 1)
GO
INSERT INTO [dbo].[agLOOKUPS] ([sTABLENAME], [sTABLEDESC], [sPKFIELD], [sUNIQUEFIELD], [bSHOWPKFIELD], [bGENERATEID]) VALUES
  ('s3COUNTRYCODES', 'Country Codes', 'SYSID', 'cCODE', 0, 1), ('s3CUSTOMERCREDIT', 'Credit Codes', 'SYSID', 'cCODE', 0, 1),
  ('s3MANAGERCODES', 'Manager Codes', 'SYSID', 'mSTAFFCODE', 0, 1)
GO
