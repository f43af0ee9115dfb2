USE [BELLHELPDESK]
GO
CREATE TABLE [dbo].[agCUSTSERVSEED] (
  [dDATE] datetime NULL, [dTIME] datetime NULL, [iCUSTSEED] int IDENTITY(1,1) PRIMARY KEY)
GO
CREATE TABLE [dbo].[agHELPDESKJOBINFO] (
  [SYSHELPDESKJOBINFO] int NULL, [iJOBINFOID] int NULL, [iTYPEID] int NULL, [sTEXT] nvarchar(max) NULL)
GO
CREATE TABLE [dbo].[agHELPDESKJOBS] (
  [SYSHELPDESKJOBS] int NULL, [bREMIND] bit NULL, [bREMINDERSENT] bit NULL, [DCLOSEDATE] datetime NULL,
  [dDATE] datetime NULL, [dESTCOMPDATE] datetime NULL, [dLASTDATE] datetime NULL, [dLASTTIME] datetime NULL,
  [dREMINDDATE] datetime NULL, [dTIME] datetime NULL, [iASSIGNEDTO] int NULL, [IDEPTID] int NULL,
  [iJOBINFOID] int NULL, [iJOBNO] int NULL, [iPRIORITY] int NULL, [iREQUESTFROM] int NULL, [iSTATUS] int NULL,
  [LEGACYJOBNO] nvarchar(255) NULL, [sDESC] nvarchar(max) NULL, [sLOGGEDBY] nvarchar(255) NULL, [sNOTES] nvarchar(max) NULL,
  [sREQTYPE] nvarchar(255) NULL)
GO
CREATE TABLE [dbo].[agHELPDESKMAIN] (
  [SYSHELPDESKMAIN] int NULL, [bDefault] bit NULL, [bREQ] bit NULL, [deptid] int NULL,
  [iasssociateditem] int NULL, [iDEPTID] int NULL, [iORDER] int NULL, [sDESC] nvarchar(max) NULL,
  [sTYPE] nvarchar(255) NULL)
GO
CREATE TABLE [dbo].[agHELPDESKMAINTENANCE] (
  [SYSHELPDESKMAINTENANCE] int NULL, [iASSOCIATEDITEM] int NULL, [iDEPTID] int NULL, [ihigh] float NULL,
  [ilow] float NULL, [imedium] float NULL, [iOVERDUEGAUGEMAX] int NULL, [iPERCENT] int NULL,
  [iPRIORITYASSOCIATE] int NULL, [iURGENT] float NULL, [iveryhigh] float NULL, [iVERYLOW] float NULL,
  [sDEFREQUEST] nvarchar(255) NULL, [sEMAILFOOTER] nvarchar(255) NULL)
GO
CREATE TABLE [dbo].[agHELPDESKPRIORITY] (
  [SYSHELPDESKPRIORITY] int NULL, [sPRIORITY] nvarchar(255) NULL)
GO
CREATE TABLE [dbo].[agHELPDESKSTATUS] (
  [SYSHELPDESKSTATUS] int IDENTITY(1,1) PRIMARY KEY, [DONOTINCLUDE] bit NULL, [sSTATUS] nvarchar(255) NULL)
GO
CREATE TABLE [dbo].[agHELPDESKSUB] (
  [SYSHELPDESKSUB] int NULL, [iMAINID] int NULL, [sDESC] nvarchar(max) NULL)
GO
CREATE TABLE [dbo].[agHELPDESKUSERS] (
  [SYSHELPDESKUSERS] int NULL, [bCHGESTCOMPDATES] bit NULL, [bENABLED] bit NULL, [iDEPTID] int NULL,
  [iSTAFFSYSID] int NULL, [iUSERID] int NULL, [sFORENAME] nvarchar(255) NULL, [sSTAFFID] nvarchar(255) NULL,
  [sSURNAME] nvarchar(255) NULL)
GO
CREATE TABLE [dbo].[agTaskAssign] (
  [sysTaskAssign] int NULL, [assignDate] datetime NULL, [completionDate] datetime NULL, [ICAMPAIGNID] int NULL,
  [iChildTask] int NULL, [iCustID] int NULL, [iEscalationID] int NULL, [iORDID] int NULL, [iParentTask] int NULL,
  [iPOID] int NULL, [ipriority] int NULL, [iProdID] int NULL, [SEMAILSENT] nvarchar(255) NULL, [sNotes] nvarchar(max) NULL,
  [sStatus] nvarchar(255) NULL, [sysStaffID] int NULL, [sysTaskAdmin] int NULL, [taskOnTime] nvarchar(255) NULL)
GO
