USE [BELLHELPDESK]
GO
INSERT INTO [dbo].[agAlertPriority] ([sysPriorityID], [Priority]) VALUES (1, 'High'), (2, 'Medium'), (3, 'Low')
GO
INSERT INTO [dbo].[agStatus] ([sStatus]) VALUES ('Open'), ('Started'), ('Finished'), ('Closed')
GO
