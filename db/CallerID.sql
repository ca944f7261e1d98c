-- =====================================================================================
-- Caller-ID database (CallerID), in plain T-SQL.
-- The CallerID code never names its database: its start opens the one named by the fifth
-- field of DB.DB (RALVELIN.Data Databank.Dir_Server). It is called RALVELIN_CallerID here, after the CRM's
-- "RALVELIN_CRM"; DB.DB must carry the same name.
-- Call_Event is written by the caller-ID server, never by the client.
-- Seed values marked 'IHC997rd+EY=' must be replaced with Poblic.Mdl_EncryptStr(plain, key).
-- =====================================================================================
CREATE DATABASE [RALVELIN_CallerID]
GO
USE [RALVELIN_CallerID]
GO

-- Column order follows the positional insert in Mdls_Update.vb
-- (1,'','','',GETDATE(),'',0,0,0,0,'',0,'','',null,2356,'127.0.0.1',8); IP_Server and Port_Server are
-- the caller-ID server's address (Mdls_Object.Dir_Server reads them); Back_Noe and Num_Line are values
-- no code reads by name.
CREATE TABLE [Setting] (
    [Code_Set] SMALLINT NOT NULL PRIMARY KEY,
    [Titr_Report] NVARCHAR(100) NULL,
    [Company_Desc] NVARCHAR(200) NULL,
    [Company_ADD] NVARCHAR(200) NULL,
    [Date_Set] DATETIME NULL,
    [Back_Dir] NVARCHAR(250) NULL,
    [Back_Auto] BIT NOT NULL DEFAULT 0,
    [Back_Sub] BIT NOT NULL DEFAULT 0,
    [Back_Client] BIT NOT NULL DEFAULT 0,
    [Back_Enc] BIT NOT NULL DEFAULT 0,
    [Back_Pass] NVARCHAR(250) NULL,
    [Back_Noe] INT NOT NULL DEFAULT 0,
    [UPD11] NVARCHAR(250) NULL,
    [UPV12] NVARCHAR(250) NULL,
    [Company_Logo] VARBINARY(MAX) NULL,
    [Port_Server] INT NOT NULL DEFAULT 2356,
    [IP_Server] NVARCHAR(50) NOT NULL DEFAULT '127.0.0.1',
    [Num_Line] INT NOT NULL DEFAULT 8
)
GO
-- Users (frm_ST_User, frm_ST_User_Setting; MdlUser.Mdl_UserCheck: ID_S = Mdl_EncryptStr(password,
-- Encript_Pass), EN_H/EN_M/PLW/LVU = Mdl_EncryptStr(text, Encript_Level); frm_MSH archives with BGN).
CREATE TABLE [User_Setting] (
    [Code_User] INT NOT NULL PRIMARY KEY,
    [Name_User] NVARCHAR(50) NOT NULL,
    [Pass] NVARCHAR(250) NULL,
    [ID_S] NVARCHAR(250) NULL,
    [LVU] NVARCHAR(250) NULL,
    [EN_H] NVARCHAR(1000) NULL,
    [EN_M] NVARCHAR(1000) NULL,
    [PLW] NVARCHAR(1000) NULL,
    [Tel_User] NVARCHAR(15) NULL,
    [Mobile_User] NVARCHAR(15) NULL,
    [Email_User] NVARCHAR(50) NULL,
    [Date_User] NVARCHAR(10) NULL,
    [Pic_User] VARBINARY(MAX) NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1
)
GO
-- User operations log (MdlUser.Amval_User_Log writes it; frm_Prv / frm_ST_G_User read it).
CREATE TABLE [User_Opr] (
    [ID_SU] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_User] INT NOT NULL,
    [DTF] NVARCHAR(10) NULL,
    [Time_SU] DATETIME NOT NULL DEFAULT GETDATE(),
    [Name_Com] NVARCHAR(50) NULL,
    [Code_SU] NVARCHAR(50) NULL,
    [Matn_SU] NVARCHAR(250) NULL,
    [Noe_SU] INT NULL
)
GO
-- Calendar of occasions and holidays (Z_Taghvim, frm_ST_Taghvim): Date_STG is 'mm/dd',
-- Noe_STG 0 = solar, 1 = lunar.
CREATE TABLE [ST_Taghvim] (
    [ID_STG] INT IDENTITY(1,1) PRIMARY KEY,
    [Noe_STG] TINYINT NOT NULL DEFAULT 0,
    [Date_STG] NVARCHAR(10) NOT NULL,
    [Noe_Tatil] TINYINT NOT NULL DEFAULT 0,
    [Matn] NVARCHAR(100) NULL,
    [Name_Noe_STG] NVARCHAR(20) NULL,
    [Name_Noe_Tatil] NVARCHAR(20) NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1
)
GO
-- Phone lines (frm_T_Lines, frm_Line; frm_MSH lists and archives them with BGN).
CREATE TABLE [Lines] (
    [Code_Line] INT NOT NULL PRIMARY KEY,
    [Name_Line] NVARCHAR(50) NOT NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1
)
GO
-- Calls: Time_Call_E NULL = missed, IS_In 0 = outgoing, 1 = incoming.
CREATE TABLE [Call_Event] (
    [ID_Call] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_Line] INT NOT NULL,
    [Time_Call_S] DATETIME NOT NULL,
    [Time_Call_E] DATETIME NULL,
    [Tel] NVARCHAR(15) NOT NULL,
    [IS_In] BIT NOT NULL,
    [Matn] NVARCHAR(250) NULL,
    [Code_User] INT NULL
)
-- The phone book the caller names come from. frm_T_Soft shows the text after its first line and
-- saves it back with ALTER VIEW, so the user points it at the contact lists of other programs;
-- it starts empty, with the columns the code reads. Its first line ends as frm_T_Soft's ALTER
-- writes it (a space, CR LF), so that the screen's strip of that line matches.
GO
CREATE View List_Tel as 
SELECT 0 AS [Code_T], N'' AS [Soft], N'' AS [Onvan], N'' AS [Name_T], N'' AS [Fame_T], N'' AS [Company], N'' AS [Tel] WHERE 1 = 0
GO
-- As the 1392/03/30 upgrade leaves it (its ALTER needs the function to exist).
CREATE FUNCTION [dbo].[Get_Name] (@Number varchar(15)) RETURNS varchar(100)AS BEGIN declare @Name varchar(100) Select Top 1 @Name = Name_T + ' ' + Fame_T + ' - ' + Company + ' - ' + Soft From List_Tel Where Tel <> '' AND  Tel = @Number Return @Name End
GO
-- Title of a logged operation (frm_Prv). The numbers are Poblic.User.ZS_User_Log values.
CREATE FUNCTION [Get_User_OP] (@Noe_SU INT) RETURNS NVARCHAR(50) AS
BEGIN
    RETURN LTRIM(STR(@Noe_SU))
END
GO
-- 'yyyy/mm/dd' Shamsi date of a datetime (frm_MSH "last change" columns).
CREATE FUNCTION [MiladiTOShamsi] (@Date DATETIME) RETURNS NVARCHAR(10) AS
BEGIN
    DECLARE @GY INT, @GM INT, @GD INT, @GY2 INT, @Days INT, @JY INT, @JM INT, @JD INT
    IF @Date IS NULL RETURN NULL
    SET @GY = YEAR(@Date)
    SET @GM = MONTH(@Date)
    SET @GD = DAY(@Date)
    IF @GY > 1600
    BEGIN
        SET @JY = 979
        SET @GY = @GY - 1600
    END
    ELSE
    BEGIN
        SET @JY = 0
        SET @GY = @GY - 621
    END
    SET @GY2 = CASE WHEN @GM > 2 THEN @GY + 1 ELSE @GY END
    SET @Days = 365 * @GY + (@GY2 + 3) / 4 - (@GY2 + 99) / 100 + (@GY2 + 399) / 400 - 80 + @GD
              + CASE @GM WHEN 1 THEN 0 WHEN 2 THEN 31 WHEN 3 THEN 59 WHEN 4 THEN 90 WHEN 5 THEN 120 WHEN 6 THEN 151
                         WHEN 7 THEN 181 WHEN 8 THEN 212 WHEN 9 THEN 243 WHEN 10 THEN 273 WHEN 11 THEN 304 ELSE 334 END
    SET @JY = @JY + 33 * (@Days / 12053)
    SET @Days = @Days % 12053
    SET @JY = @JY + 4 * (@Days / 1461)
    SET @Days = @Days % 1461
    IF @Days > 365
    BEGIN
        SET @JY = @JY + (@Days - 1) / 365
        SET @Days = (@Days - 1) % 365
    END
    IF @Days < 186
    BEGIN
        SET @JM = 1 + @Days / 31
        SET @JD = 1 + @Days % 31
    END
    ELSE
    BEGIN
        SET @JM = 7 + (@Days - 186) / 30
        SET @JD = 1 + (@Days - 186) % 30
    END
    RETURN LTRIM(STR(@JY)) + N'/' + RIGHT(N'0' + LTRIM(STR(@JM)), 2) + N'/' + RIGHT(N'0' + LTRIM(STR(@JD)), 2)
END
GO
-- Drops a temporary view, procedure or table by name (frm_G_Contact, frm_ST_G_User report views).
CREATE PROCEDURE [Del_Filde] @Name_Object NVARCHAR(128) AS
BEGIN
    IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.VIEWS WHERE [TABLE_NAME] = @Name_Object)
        EXEC (N'DROP VIEW [' + @Name_Object + N']')
    IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.ROUTINES WHERE [ROUTINE_NAME] = @Name_Object AND [ROUTINE_TYPE] = 'PROCEDURE')
        EXEC (N'DROP PROCEDURE [' + @Name_Object + N']')
    IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE [TABLE_NAME] = @Name_Object AND [TABLE_TYPE] = 'BASE TABLE')
        EXEC (N'DROP TABLE [' + @Name_Object + N']')
END
GO
-- Databank.REFRESH after an attach: drop left-over temporary views / tables (Get_TMP_Name
-- names them TMP_<form>_<n>).
CREATE PROCEDURE [prc_DelTmpViews] AS
BEGIN
    DECLARE @Name NVARCHAR(128)
    SELECT @Name = MIN([TABLE_NAME]) FROM INFORMATION_SCHEMA.VIEWS WHERE LEFT([TABLE_NAME], 4) = 'TMP_'
    WHILE @Name IS NOT NULL
    BEGIN
        EXEC (N'DROP VIEW [' + @Name + N']')
        SELECT @Name = MIN([TABLE_NAME]) FROM INFORMATION_SCHEMA.VIEWS WHERE LEFT([TABLE_NAME], 4) = 'TMP_'
    END
END
GO
CREATE PROCEDURE [prc_DelTmpTbl] AS
BEGIN
    DECLARE @Name NVARCHAR(128)
    SELECT @Name = MIN([TABLE_NAME]) FROM INFORMATION_SCHEMA.TABLES WHERE [TABLE_TYPE] = 'BASE TABLE' AND LEFT([TABLE_NAME], 4) = 'TMP_'
    WHILE @Name IS NOT NULL
    BEGIN
        EXEC (N'DROP TABLE [' + @Name + N']')
        SELECT @Name = MIN([TABLE_NAME]) FROM INFORMATION_SCHEMA.TABLES WHERE [TABLE_TYPE] = 'BASE TABLE' AND LEFT([TABLE_NAME], 4) = 'TMP_'
    END
END
GO
-- Marked as server start-up procedures by Databank.FORCED (sp_procoption).
CREATE PROCEDURE [prc_refresh_DB] AS
BEGIN
    EXEC [prc_DelTmpViews]
    EXEC [prc_DelTmpTbl]
END
GO
-- Identity values need no restart on this schema; kept because Databank.FORCED names it.
CREATE PROCEDURE [prc_restart_tbl_Identity] AS
BEGIN
    RETURN
END
GO

-- ------------------------------------------------------------------ seed rows
-- UPD11/UPV12 are Mdl_EncryptStr(value, Update_Enc = "&*#$SDG") (CallerID Mdls_Update.vb):
-- UPD11 = its last step (1392/03/30); UPV12 = "0", so the first start stamps the version.
INSERT INTO [Setting] ([Code_Set], [Titr_Report], [Company_Desc], [Company_ADD], [Date_Set], [Back_Dir], [Back_Auto], [Back_Sub], [Back_Client], [Back_Enc], [Back_Pass], [Back_Noe], [UPD11], [UPV12], [Company_Logo], [Port_Server], [IP_Server], [Num_Line])
VALUES (1, N'', N'', N'', GETDATE(), N'', 0, 0, 0, 0, N'', 0, N'fPHq7pnfMQPvV+FKoGmdIw==', N'qaweOZ0EQLs=', NULL, 2356, N'127.0.0.1', 8)
GO
-- First user: code 1, password 1234 (Mdl_UserCheck compares ID_S with
-- Mdl_EncryptStr(password, MdlsLock.Encript_Pass = "CallerID.Pass.Key")); every right of MDL_Short_Load
-- ticked and level 1 (LVU, EN_H, EN_M, PLW under MdlsLock.Encript_Level = "CallerID.Level.Key").
INSERT INTO [User_Setting] ([Code_User], [Name_User], [Pass], [ID_S], [LVU], [EN_H], [EN_M], [PLW], [Tel_User], [Mobile_User], [Email_User], [Date_User], [BGN])
VALUES (1, N'مدیر سیستم', N'', N'GFQyZ58EFOY=', N'iflgi5DJAfY=',
    N'11J6niCUzXc=',
    N'ZcOH1/74YY7E9nSDnAmWcYo3GG5vk70c/PtKtGkMpQLZTHlikJiAAWp3yHqP34GQ',
    N'w+WuX7brWExGF+RiWHDssm6jmwEWDjelggj8R4uhCeWYU1R3gQGBHA==',
    N'', N'', N'', N'', 1)
GO
INSERT INTO [Lines] ([Code_Line], [Name_Line]) VALUES (1, N'خط 1')
GO
