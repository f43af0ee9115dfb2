USE [BELLHELPDESK]
GO
INSERT INTO [dbo].[agSERIALS] ([CODE], [VALUE]) VALUES ('TK', '*TRIALKEY*')
GO
INSERT INTO [dbo].[s3STAFFDEPARTMENTS] ([SYSID], [DEPARTMENT], [DeptEnabled]) VALUES (1, 'Administration', 1)
GO
INSERT INTO [dbo].[s3STAFFDIVISIONS] ([SYSID], [DIVISION], [CODE], [DISCOUNT]) VALUES (1, 'System', 'SYS', 0)
GO
INSERT INTO [dbo].[s3CUSTOMERTYPES] ([SYSID], [CODE], [DESCRIPTION], [DISCOUNT], [DIVISIONCODE], [DIVISIONID], [bSOAUTOCALC], [bUSEOUTLETDISC],
  [bUSECREDCHECK], [bLIMITDELDATES], [iFCOL], [iBCOL], [sTEXT], [bOVERIDEDISC], [bACKCHECK]) VALUES
  (1, 'SYS', 'System', 0, 'SYS', 1, 0, 0, 0, 0, -16777216, -1, '', 0, 0)
GO
INSERT INTO [dbo].[s3USER] ([SYSID], [USERNAME], [PASSWORD], [ACCESSLEVEL], [DEFAULTSCREEN], [CUSTTYPE], [ADDED], [ENABLED], [showhelp]) VALUES
  (1, 'ADMIN', '242A2E3B37', 10, 1, 1, GETDATE(), 1, 0)
GO
INSERT INTO [dbo].[s3USER] ([SYSID], [USERNAME], [PASSWORD], [ENABLED], [ACCESSLEVEL], [ADDED], [showhelp]) VALUES
  (2, 'system', '', 0, 0, GETDATE(), 0)
GO
INSERT INTO [dbo].[s3STAFF] ([SYSID], [STAFFID], [FORENAME], [SURNAME], [ROLE], [DIVISION], [DEPARTMENT], [USERid], [EMAIL], [CANSELL],
  [RETAILOUTLET], [ENABLED], [CUSTSERV], [SALESMANAGER]) VALUES
  (1, 'ADMIN', 'System', 'Administrator', '', 'System', 1, 1, '', 0, 0, 1, 0, 0)
GO
INSERT INTO [dbo].[s3STAFF] ([SYSID], [USERid], [STAFFID], [FORENAME], [SURNAME], [DEPARTMENT], [ENABLED], [CANSELL], [EMAIL]) VALUES
  (2, 2, 'SYSTEM', 'System', 'Alerts', 1, 0, 0, '')
GO
INSERT INTO [dbo].[s3USERCUSTOM] ([SYSID], [USERID], [RGBRED], [RGBGREEN], [RGBBLUE], [SHOWSHORTCUTS]) VALUES (1, 1, 156, 194, 236, 0)
GO
INSERT INTO [dbo].[s3ORDERSTATUS] ([SYSID], [sCODE], [sDESCRIPTION], [sORDER]) VALUES
  (1, 'ENQ', 'Enquiry', 1), (2, 'PORD', 'Pre-Order', 2), (3, 'LORD', 'Live Order', 3), (4, 'HORD', 'On Hold', 4),
  (5, 'BORD', 'Blanket Order', 5), (6, 'DEL', 'Delivered', 6), (7, 'COMP', 'Complete', 7), (8, 'DEAD', 'Dead', 8)
GO
INSERT INTO [dbo].[s3ORDERPROGRESS] ([SYSID], [oCODE], [oDESCRIPTION], [oORDER]) VALUES
  (1, 'ENQ', 'Enquiry', 1), (2, 'ONORD', 'On Order', 2), (3, 'APO', 'Amend Over', 3), (4, 'BATCH', 'Batched', 4),
  (5, 'CUT', 'Cut', 5), (6, 'PICK', 'Picked', 6), (7, 'ASMBLY', 'Assembled', 7), (8, 'PACK', 'Packed', 8),
  (9, 'MISS', 'Missing Parts', 9), (10, 'IBAY', 'In Bay', 10), (11, 'ADEL', 'Awaiting Delivery', 11),
  (12, 'PDES', 'Part Despatched', 12), (13, 'DESP', 'Despatched', 13), (14, 'DELSIGN', 'Delivered Signed', 14),
  (15, 'DELNOTSIGN', 'Delivered Not Signed', 15), (16, 'INV', 'Invoiced', 16), (17, 'COMP', 'Complete', 17)
GO
INSERT INTO [dbo].[s3ORDERTYPELEVEL1] ([SYSID], [lDESC]) VALUES (1, 'KITCHEN'), (2, 'BEDROOM'), (3, 'BATHROOM'), (4, 'OTHER')
GO
INSERT INTO [dbo].[s3ORDERTYPELEVEL3] ([SYSID], [lDESC], [bHIDE]) VALUES (1, 'NORMAL', 0), (2, 'SERVICE', 0), (3, 'INTERNAL', 0)
GO
INSERT INTO [dbo].[s3MATERIALTYPE] ([SYSID], [sTYPE], [sDESCRIPTION], [sDEFTYPE], [sDEFDRAWPOWER]) VALUES (1, 1, 'STANDARD', 1, 0), (2, 3, 'MULLION', 0, 0)
GO
INSERT INTO [dbo].[s3MISSREASON] ([SYSID], [REASON]) VALUES (1, 'Damaged'), (2, 'Missing'), (3, 'Wrong Size')
GO
INSERT INTO [dbo].[s3COSTCENTRES] ([SYSID], [CODE], [DESCRIPTION], [bDEFAULT], [bENABLED]) VALUES (1, 'GEN', 'General', 1, 1)
GO
INSERT INTO [dbo].[s3CUSTOMERSTATUS] ([SYSID], [STATUS]) VALUES (1, 'OK')
GO
INSERT INTO [dbo].[s3CUSTSERVICESTATUS] ([SYSID], [cSTATUS]) VALUES (1, 'OPEN'), (2, 'COMPLETED')
GO
INSERT INTO [dbo].[s3CUSTSERVICEPRIORITY] ([SYSID], [cDAYS], [cPRIORITY]) VALUES (1, 1, 'HIGH'), (2, 3, 'MEDIUM'), (3, 7, 'LOW')
GO
INSERT INTO [dbo].[s3ITHELPDESKSTATUS] ([SYSID], [hSTATUS]) VALUES (1, 'OPEN'), (2, 'COMPLETED')
GO
INSERT INTO [dbo].[s3ITHELPDESKJOBTYPE] ([SYSID], [hJOBTYPE], [hTYPE]) VALUES (1, 'FAULT', 1), (2, 'REQUEST', 2)
GO
INSERT INTO [dbo].[s3ITHELPDESKPRIORITY] ([SYSID], [hPRIORITY], [hDAYS], [hTYPE]) VALUES (1, 'HIGH', 1, 1), (2, 'LOW', 5, 1), (3, 'HIGH', 2, 2), (4, 'LOW', 10, 2)
GO
INSERT INTO [dbo].[s3ZCONST] ([NAME], [sVAL]) VALUES ('SYSVATNAME', 'VAT')
GO
INSERT INTO [dbo].[s3EXTERNAL] ([SYSID], [eCODE], [eDESCRIPTION], [eVALUE], [eDEFRATE], [eINDEX]) VALUES (1, 'S', 'Standard Rate', 20, 1, 1), (2, 'Z', 'Zero Rate', 0, 0, 2)
GO
INSERT INTO [dbo].[agCURRENCIES] ([SYSCURRENCIES], [sNAME], [sABBR], [sSYMBOL], [rEXCHRATE], [bHOMECURR]) VALUES (1, 'Pound Sterling', 'GBP', N'£', 1, 1)
GO
INSERT INTO [dbo].[s3GBDBVARS] ([SYSID], [iROW], [WEEKSTOPULL]) VALUES (1, 1, 2), (2, 2, 2), (3, 3, 100)
GO
INSERT INTO [dbo].[agSTOCKTRANSACTIONTYPE] ([SYSSTOCKTRANSACTIONTYPE], [sCODE], [sDESC]) VALUES
  (1, 'ADJUST', 'ADJUSTMENT'), (2, 'BOOKIN', 'BOOK IN'), (3, 'BOOKOUT', 'BOOK OUT'), (4, 'GOODSIN', 'GOODS IN'),
  (5, 'PURCHASE', 'PURCHASE ORDERS'), (6, 'SODEL', 'SO DELIVERY'), (7, 'STOCKTAKE', 'STOCK TAKE'), (8, 'PICKING', 'PICKING')
GO
INSERT INTO [dbo].[s3RANGECATTYPES] ([SYSID], [rCODE], [rDESCRIPTION]) VALUES (1, 'NOT REQUIRED', 'NOT REQUIRED')
GO
INSERT INTO [dbo].[s3KBBTYPE] ([SYSID], [sKBBTYPECODE], [sDESCRIPTION]) VALUES
  (1, 'K', 'Kitchen'), (2, 'B', 'Bedroom'), (3, 'A', 'Bathroom'), (4, 'AB', 'Bathroom and Bedroom'),
  (5, 'AK', 'Bathroom and Kitchen'), (6, 'BK', 'Bedroom and Kitchen'), (7, 'O', 'All'), (8, 'X', 'None')
GO
INSERT INTO [dbo].[s3PRICEGROUPS] ([SYSID], [pPRICEGROUP], [pGROUPDESC]) VALUES (0, '0', 'NOT REQUIRED')
GO
