USE [BELLHELPDESK]
GO
CREATE TABLE [dbo].[agAlertPriority] (
  [Priority] nvarchar(255) NULL, [sysPriorityID] int NULL)
GO
CREATE TABLE [dbo].[agAlerts] (
  [bEscSent] bit NULL, [bRemindSent] bit NULL, [dRemindDate] datetime NULL, [EndDate] datetime NULL,
  [ichildtask] int NULL, [iparenttask] int NULL, [Priority] int NULL, [sNotes] nvarchar(max) NULL,
  [StartDate] datetime NULL, [status] nvarchar(255) NULL, [Subject] nvarchar(255) NULL, [sysAlertID] int NULL,
  [sysStaffID] int NULL, [sysTaskAssign] int NULL)
GO
CREATE TABLE [dbo].[agAssignRoleTask] (
  [iRoleID] int NULL)
GO
CREATE TABLE [dbo].[agCAMPAIGNCUSTS] (
  [SYSCAMPAIGNCUSTS] int NULL, [ADDED] int NULL, [ADDEDDATE] datetime NULL, [adTYPE] nvarchar(255) NULL,
  [BACTIVE] bit NULL, [postCode] nvarchar(255) NULL, [SYSCAMPAIGNID] int NULL, [SYSCUSTID] int NULL,
  [SYSCUSTTYPEID] int NULL, [SYSTASKID] int NULL)
GO
CREATE TABLE [dbo].[agCAMPAIGNHISTORY] (
  [SYSCAMPAIGNHISTORY] int NULL, [DDATE] datetime NULL, [sAction] nvarchar(255) NULL, [SYSCAMPAIGNID] int NULL,
  [SYSTASKID] int NULL, [userID] int NULL)
GO
CREATE TABLE [dbo].[agCAMPAIGNS] (
  [bAutoStart] bit NULL, [CAMPSTATUS] nvarchar(255) NULL, [dEndDate] datetime NULL, [dStartDate] datetime NULL,
  [SAddType] nvarchar(255) NULL, [SCAMPAIGNNAME] nvarchar(255) NULL, [SYSCAMPAIGNID] int NULL,
  [SYSCURRTASKID] int NULL, [SYSCUSTTASKID] int NULL, [SYSTASKID] int NULL)
GO
CREATE TABLE [dbo].[agCUSTSTAFFDEFAULT] (
  [sysID] int NULL, [assignment] int NULL, [escstaffid] int NULL, [iCUSTID] int NULL, [iCustType] int NULL,
  [iRoleID] int NULL, [sAREA] nvarchar(255) NULL, [staffID] int NULL)
GO
CREATE TABLE [dbo].[agEventAction] (
  [syseventaction] int NULL, [dDateTime] datetime NULL, [iCustID] int NULL, [ieventID] int NULL,
  [iOrderID] int NULL, [iPOID] int NULL)
GO
CREATE TABLE [dbo].[agEvents] (
  [sEventName] nvarchar(255) NULL, [sysEventID] int NULL)
GO
CREATE TABLE [dbo].[agStaffEscalation] (
  [sysEscalationID] int NULL, [sysStaffID] int NULL)
GO
CREATE TABLE [dbo].[agStatus] (
  [sStatus] nvarchar(255) NULL)
GO
CREATE TABLE [dbo].[agTaskAdmin] (
  [sysTaskAdmin] int NULL, [bEmail] bit NULL, [documentName] nvarchar(255) NULL, [failInhAssignee] bit NULL,
  [ichild] int NULL, [iChildFailure] int NULL, [iChildSuccess] int NULL, [iParentFailure] int NULL,
  [iParentSuccess] int NULL, [iProductLink] int NULL, [iRoleID] int NULL, [iTimeConstraint] nvarchar(255) NULL,
  [remindHours] float NULL, [sCategory] nvarchar(255) NULL, [sDesc] nvarchar(max) NULL, [startDelay] int NULL,
  [sTaskName] nvarchar(255) NULL, [sTaskType] nvarchar(255) NULL, [succInhAssignee] bit NULL,
  [sysDocID] int NULL, [taskAction] nvarchar(255) NULL, [taskDisabled] bit NULL, [taskDocument] image NULL,
  [TaskOrder] int NULL, [URL] nvarchar(255) NULL)
GO
CREATE TABLE [dbo].[agTaskAssign] (
  [sysTaskAssign] int NULL, [assignDate] datetime NULL, [completionDate] datetime NULL, [ICAMPAIGNID] int NULL,
  [iChildTask] int NULL, [iCustID] int NULL, [iEscalationID] int NULL, [iORDID] int NULL, [iParentTask] int NULL,
  [iPOID] int NULL, [ipriority] int NULL, [iProdID] int NULL, [SEMAILSENT] nvarchar(255) NULL, [sNotes] nvarchar(max) NULL,
  [sStatus] nvarchar(255) NULL, [sysStaffID] int NULL, [sysTaskAdmin] int NULL, [taskOnTime] nvarchar(255) NULL)
GO
CREATE TABLE [dbo].[agTaskChild] (
  [sysChildTask] int NULL, [sysTaskAdmin] int NULL)
GO
CREATE TABLE [dbo].[agTaskEvents] (
  [iRoleID] int NULL, [sysChildID] int NULL, [sysEventID] int NULL, [sysParentID] int NULL,
  [sysTaskEventID] int NULL, [sysTaskID] int NULL)
GO
CREATE TABLE [dbo].[agTaskparent] (
  [sysParentTask] int NULL, [sysTaskAdmin] int NULL)
GO
CREATE TABLE [dbo].[agTriggerInfo] (
  [Action] nvarchar(255) NULL, [Created] datetime NULL, [custType] nvarchar(255) NULL, [ordmon] nvarchar(255) NULL,
  [sTriggerName] nvarchar(255) NULL, [sysEventID] int NULL, [systriggerid] int NULL,
  [tblName] nvarchar(255) NULL, [tblType] nvarchar(255) NULL)
GO
