-- =====================================================================================
-- CRM database (CRM), in plain T-SQL.
-- The program names this database "RALVELIN_CRM" (MdiMainForm.2.vb: New Databank("RALVELIN_CRM", ...));
-- the DB.DB file's fifth field gives the same name to Dir_Server. The same file also
-- creates the attachment databases the CRM code reaches by three-part names:
-- E_Atachment.dbo.E_Atach (new forms, MdiMainForm opens it at load) and Atachment.dbo.E_Atach
-- (older forms).
-- Batches are separated by GO lines. Shamsi dates are NVARCHAR(10) 'yyyy/mm/dd' strings.
-- Where a record class (013/014) hides a column name, the name is the one the forms'
-- own SQL and the upgrade code (Mdls_Update.vb) use, which is also the property name.
-- Seed values that need the product's cipher (Poblic.Mdl_EncryptStr) are marked
-- '<<ENC:plain|key>>' and must be replaced with Mdl_EncryptStr(plain, key) before loading.
-- =====================================================================================
CREATE DATABASE [RALVELIN_CRM]
GO
USE [RALVELIN_CRM]
GO

-- ------------------------------------------------------------------ settings and users
-- S_Setting: one row, Code_Set = 1. Column order follows the positional 19-value insert in
-- Mdls_Update.vb (Code_Set, three texts, GETDATE(), backup columns, UPD11/UPV12, logo,
-- period, VOIP); Voip_Code (read by Mdls_Voip.Voip_Connect) comes last.
CREATE TABLE [S_Setting] (
    [Code_Set] SMALLINT NOT NULL PRIMARY KEY,
    [Titr_Report] NVARCHAR(100) NULL,
    [Company_Desc] NVARCHAR(200) NULL,
    [Company_ADD] NVARCHAR(200) NULL,
    [Date_Set] DATETIME NULL,
    [Back_Dir] NVARCHAR(250) NULL,
    [Back_Auto] BIT NOT NULL DEFAULT 0,
    [Back_Client] BIT NOT NULL DEFAULT 0,
    [Back_Enc] BIT NOT NULL DEFAULT 0,
    [Back_Pass] NVARCHAR(250) NULL,
    [UPD11] NVARCHAR(250) NULL,
    [UPV12] NVARCHAR(250) NULL,
    [Company_Logo] VARBINARY(MAX) NULL,
    [Code_F_Dore] SMALLINT NULL,
    [Voip_hostname] NVARCHAR(100) NULL,
    [Voip_username] NVARCHAR(100) NULL,
    [Voip_port] INT NULL,
    [Voip_password] NVARCHAR(250) NULL,
    [Voip_City] NVARCHAR(10) NULL,
    [Voip_Code] NVARCHAR(10) NOT NULL DEFAULT ''
)
GO

-- Users. CRM.Z_MVC Cls_User_Setting names the table User_Setting (key Code_User, not identity);
-- the older forms (frm_ST_User) add Tel_User..Code_SL_Vahed, EN_H/EN_M; the SMS user list
-- reads BGN. Pass holds the user's GUID and ID_S = HASHBYTES('SHA1', Pass + password)
-- (frm_S_User.S_Data), so ID_S is binary.
CREATE TABLE [User_Setting] (
    [Code_User] INT NOT NULL PRIMARY KEY,
    [Name_User] NVARCHAR(50) NOT NULL,
    [Code_G_Vahed] INT NULL,
    [Internal] INT NULL,
    [Email_User] NVARCHAR(50) NULL,
    [Mobile_User] NVARCHAR(11) NULL,
    [Pic_User] VARBINARY(MAX) NULL,
    [Code_F_Sandogh] INT NULL,
    [Pass] VARCHAR(250) NULL,
    [ID_S] VARBINARY(250) NULL,
    [En_C1] NVARCHAR(1000) NULL,
    [En_C2] NVARCHAR(1000) NULL,
    [En_C3] NVARCHAR(1000) NULL,
    [En_C4] NVARCHAR(1000) NULL,
    [En_C5] NVARCHAR(1000) NULL,
    [PLW] NVARCHAR(500) NULL,
    [LVU] NVARCHAR(50) NULL,
    [EN_H] NVARCHAR(1000) NULL,
    [EN_M] NVARCHAR(1000) NULL,
    [Tel_User] NVARCHAR(11) NULL,
    [Date_User] NVARCHAR(10) NULL,
    [Code_C_Semat] INT NULL,
    [IS_M] BIT NULL,
    [Code_User_M] INT NULL,
    [Code_SL_Vahed] INT NULL,
    [Level_U] TINYINT NOT NULL DEFAULT 1,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_User_Save] INT NULL,
    [Code_Shobe] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL
)
GO
-- Much of the code (Mdls.vb, Mdls_Amval.Filter_User_Vahed, lookups, upgrade FKs) says S_User_Setting.
CREATE VIEW [S_User_Setting] AS SELECT * FROM [User_Setting]
GO

-- Organisational units tree (frm_S_User Code_G_Vahed; Filter_User_Vahed reads Code_G_Vahed, NG).
-- Parent column Code_GH as frm_S_User's tree box names it (zCode_C_GH).
CREATE TABLE [G_Vahed] (
    [Code_G_Vahed] INT NOT NULL PRIMARY KEY,
    [Name_G_Vahed] NVARCHAR(50) NOT NULL,
    [Code_GH] INT NULL,
    [NG] NVARCHAR(50) NULL
)
GO

-- User operations log: User_Log writes it, frm_Prv (Console_User_OP) reads it.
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
-- CRM.Z_MVC Cls_S_User_Event (identity key ID_S_Event).
CREATE TABLE [Tb_S_User_Event] (
    [ID_S_Event] INT IDENTITY(1,1) PRIMARY KEY,
    [Noe_Event] INT NULL,
    [Date_S_Event] DATETIME NOT NULL DEFAULT GETDATE(),
    [Matn_Event] NVARCHAR(50) NULL,
    [Code_User] INT NULL,
    [IP_Event] NVARCHAR(50) NULL,
    [ID_Delete] INT NULL
)
GO

-- Branches (Cls_Shobe; the upgrade adds Code_Posti, Code_Meli, Code_Eghtesadi, Logo_Shobe).
CREATE TABLE [S_Shobe] (
    [Code_Shobe] INT NOT NULL PRIMARY KEY,
    [Name_Shobe] NVARCHAR(50) NOT NULL,
    [Noe_Shobe] NVARCHAR(50) NULL,
    [Name_Rais] NVARCHAR(50) NULL,
    [Mobile_Shobe] NVARCHAR(11) NULL,
    [Tel1_Shobe] NVARCHAR(11) NULL,
    [Tel2_Shobe] NVARCHAR(11) NULL,
    [Fax_Shobe] NVARCHAR(11) NULL,
    [Code_SL_City] INT NULL,
    [Matn_Shobe] NVARCHAR(200) NULL,
    [Code_Posti] NVARCHAR(10) NOT NULL DEFAULT '',
    [Code_Meli] NVARCHAR(10) NOT NULL DEFAULT '',
    [Code_Eghtesadi] NVARCHAR(10) NOT NULL DEFAULT '',
    [Logo_Shobe] VARBINARY(MAX) NULL,
    [ADD_Shobe] INT NULL,
    [ADD_Dtl_Shobe] NVARCHAR(150) NULL,
    [ADD_Pelak_Shobe] NVARCHAR(7) NULL,
    [ADD_Vahed_Shobe] INT NULL,
    [Location_Shobe] NVARCHAR(100) NULL,
    [Level_U] TINYINT NOT NULL DEFAULT 1,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL
)
GO

-- Visitors / collectors (CRM.Z_MVC Cls_Visitor).
CREATE TABLE [Inf_Visitor] (
    [Code_Visitor] INT NOT NULL PRIMARY KEY,
    [Name_Visitor] NVARCHAR(50) NOT NULL,
    [Fame_Visitor] NVARCHAR(50) NULL,
    [Mobile_Visitor] NVARCHAR(11) NULL,
    [Tel1_Visitor] NVARCHAR(11) NULL,
    [Tel2_Visitor] NVARCHAR(11) NULL,
    [Fax_Visitor] NVARCHAR(11) NULL,
    [Code_SL_Noe] INT NULL,
    [Matn_Visitor] NVARCHAR(200) NULL,
    [ADD_Visitor] INT NULL,
    [ADD_Dtl_Visitor] NVARCHAR(150) NULL,
    [ADD_Pelak_Visitor] NVARCHAR(7) NULL,
    [ADD_Vahed_Visitor] INT NULL,
    [Location_Visitor] NVARCHAR(100) NULL,
    [Level_U] TINYINT NOT NULL DEFAULT 1,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Code_Shobe] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL
)
GO

-- Fiscal periods. Z_Dore lists Code_F_Dore; CRM.Z_MVC Cls_F_Dore's properties name the rest;
-- the upgrade adds Darad_Maliat.
CREATE TABLE [F_Dore] (
    [Code_F_Dore] INT NOT NULL PRIMARY KEY,
    [Name_F_Dore] NVARCHAR(50) NOT NULL,
    [Name_F_DB] NVARCHAR(50) NULL,
    [Darad_Maliat] SMALLINT NOT NULL DEFAULT 0,
    [Level_U] TINYINT NOT NULL DEFAULT 1,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Code_Shobe] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL
)
GO

-- Every Code_SL_* pick list (ID_SC = Noe_SC list number joined with Code_SC; Get_Child reads Name_SC).
CREATE TABLE [SUB_Child] (
    [ID_SC] INT NOT NULL PRIMARY KEY,
    [Code_SC] INT NOT NULL,
    [Noe_SC] INT NOT NULL,
    [Name_SC] NVARCHAR(100) NOT NULL,
    [xID] INT NULL
)
GO

-- Per-user desktop panel layout (MdiMainForm.3 Desktop_Load / User_Desktop_Save).
CREATE TABLE [S_User_Desktop] (
    [ID_UD] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_User] INT NOT NULL,
    [xTag] NVARCHAR(50) NULL,
    [xTop] SMALLINT NULL,
    [xLeft] SMALLINT NULL,
    [xWidth] SMALLINT NULL,
    [xHeight] SMALLINT NULL,
    [xVisible] BIT NULL,
    [xParent] TINYINT NULL
)
GO
-- Per-user shortcut buttons (MdiMainForm.3 SH_Create).
CREATE TABLE [S_User_ShortCut] (
    [ID_USH] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_User] INT NOT NULL,
    [USH_Name] NVARCHAR(50) NULL,
    [cWidth] INT NULL,
    [cHeight] INT NULL,
    [cTop] INT NULL,
    [cLeft] INT NULL,
    [cColor] INT NULL,
    [HotKey] NVARCHAR(10) NULL,
    [Caption] NVARCHAR(50) NULL,
    [Operation] NVARCHAR(50) NULL,
    [Pic] VARBINARY(MAX) NULL
)
GO
-- Custom list columns per table (Mdls_Amval.Custome_RENMENO; the upgrade adds Noe_C).
CREATE TABLE [S_Costume_MSH] (
    [Name_Table] NVARCHAR(50) NOT NULL,
    [SQL_Column] NVARCHAR(MAX) NULL,
    [Noe_C] TINYINT NOT NULL DEFAULT 0
)
GO
-- Key values kept by the record layer between screens (core.md: TMP(Table_Name, PK_V)).
CREATE TABLE [TMP] (
    [Table_Name] NVARCHAR(50) NOT NULL,
    [PK_V] BIGINT NULL
)
GO
-- Pictures stored by Mdls_Amval.Mdl_Pic_Merge / Mdl_Pic_Load through PR_Pic_Save, PR_Pic_Delete
-- and FN_Pic_Load (one picture per table name and record code).
CREATE TABLE [S_Pic] (
    [Table_Name] NVARCHAR(50) NOT NULL,
    [Code_Data] INT NOT NULL,
    [Pic] VARBINARY(MAX) NULL,
    PRIMARY KEY ([Table_Name], [Code_Data])
)
GO

-- ------------------------------------------------------------------ contacts (new forms)
-- C_Contacts: the forms' SQL (frm_G_Contacts, Mdls_SMS, PR_VOIP_Name, Get_A_Price_DTL) and the
-- upgrade (Code_Meli, Code_Sabt, Code_Eghtasad) name it; columns follow CRM.Z_MVC Cls_Contacts.
CREATE TABLE [C_Contacts] (
    [Code_Contacts] INT NOT NULL PRIMARY KEY,
    [Onvan] NVARCHAR(50) NULL,
    [Name_Contacts] NVARCHAR(50) NOT NULL,
    [Fame_Contacts] NVARCHAR(50) NULL,
    [Name_Company] NVARCHAR(50) NULL,
    [Date_Tavalod] NVARCHAR(10) NULL,
    [Code_SL_Madrak] INT NULL,
    [Code_SL_Jop] INT NULL,
    [Code_G_Groh] NVARCHAR(500) NULL,
    [Noe_Price] TINYINT NOT NULL DEFAULT 1,
    [Price_Etebar] MONEY NOT NULL DEFAULT 0,
    [Tel1] NVARCHAR(11) NULL,
    [Tel2] NVARCHAR(11) NULL,
    [Telegram] NVARCHAR(11) NULL,
    [Mobile] NVARCHAR(11) NULL,
    [Code_SL_City] INT NULL,
    [ADD_Contacts] INT NULL,
    [ADD_Dtl_Contacts] NVARCHAR(150) NULL,
    [ADD_Pelak_Contacts] NVARCHAR(7) NULL,
    [ADD_Vahed_Contacts] INT NULL,
    [Location_Contacts] NVARCHAR(100) NULL,
    [Email_Contacts] NVARCHAR(50) NULL,
    [Site_Contacts] NVARCHAR(50) NULL,
    [Code_SL_First_C] INT NULL,
    [Code_SL_Tamas_C] INT NULL,
    [List_Social] NVARCHAR(500) NULL,
    [Code_Posti] NVARCHAR(12) NULL,
    [Code_Meli] NVARCHAR(10) NOT NULL DEFAULT '',
    [Code_Sabt] NVARCHAR(10) NOT NULL DEFAULT '',
    [Code_Eghtasad] NVARCHAR(10) NOT NULL DEFAULT '',
    [Matn_Contacts] NVARCHAR(250) NULL,
    [Code_SL_Grade] INT NULL,
    [Code_Contacts_Moaref] INT NULL,
    [Code_Campaign] INT NULL,
    [Pic_Contacts] VARBINARY(MAX) NULL,
    [Stars] TINYINT NOT NULL DEFAULT 0,
    [Level_U] TINYINT NOT NULL DEFAULT 1,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Code_Shobe] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL
)
GO
-- CRM.Z_MVC Cls_Contacts.Z_Name_Table
CREATE VIEW [Contacts] AS SELECT * FROM [C_Contacts]
GO

-- Contact groups tree (UC_RPT_Contact / frm_G_Contacts ZZ_Groh: zName_Table "G_Groh", parent Code_GH).
CREATE TABLE [G_Groh] (
    [Code_G_Groh] INT NOT NULL PRIMARY KEY,
    [Name_G_Groh] NVARCHAR(50) NOT NULL,
    [Code_GH] INT NULL,
    [NG] NVARCHAR(50) NULL
)
GO
-- Address tree (frm_S_ADD_Convert: Update ST_ADD Set Code_ST_GH = .. Where Code_ST_ADD = ..).
CREATE TABLE [ST_ADD] (
    [Code_ST_ADD] INT NOT NULL PRIMARY KEY,
    [Name_ST_ADD] NVARCHAR(100) NOT NULL,
    [Code_ST_GH] INT NULL,
    [NG] NVARCHAR(50) NULL
)
GO

CREATE TABLE [C_Campaign] (
    [Code_Campaign] INT NOT NULL PRIMARY KEY,
    [Name_Campaign] NVARCHAR(50) NOT NULL,
    [Date_Campaign] NVARCHAR(10) NULL,
    [Hadaf_Campaign] NVARCHAR(200) NULL,
    [Matn_Campaign] NVARCHAR(200) NULL,
    [Code_SL_Ejra] INT NULL,
    [Code_User_Eghdam] INT NULL,
    [List_Hadaf] NVARCHAR(500) NULL,
    [Bodje_Campaign] MONEY NULL,
    [Hazine_Campaign] MONEY NULL,
    [Darsad_Takhfif] REAL NULL,
    [Level_U] TINYINT NOT NULL DEFAULT 1,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Code_Shobe] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL
)
GO
CREATE TABLE [C_Emtiaz] (
    [Code_C_Emtiaz] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_Contacts] INT NULL,
    [Date_C_Emtiaz] NVARCHAR(10) NULL,
    [SN_C_Emtiaz] NVARCHAR(12) NULL,
    [Matn_C_Emtiaz] NVARCHAR(200) NULL,
    [Code_F_Faktor] INT NULL,
    [Noe_C_Emtiaz] TINYINT NULL,
    [Price_C_Emtiaz] FLOAT NULL,
    [Code_Campaign] INT NULL,
    [Code_SL_Bon] INT NULL,
    [BGM] TINYINT NOT NULL DEFAULT 0,
    [Level_U] TINYINT NOT NULL DEFAULT 1,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Code_Shobe] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL
)
GO
CREATE TABLE [C_Tags] (
    [Code_C_Tags] INT IDENTITY(1,1) PRIMARY KEY,
    [Date_C_Tags] NVARCHAR(10) NULL,
    [Matn_C_Tags] NVARCHAR(200) NULL,
    [Code_Contacts] INT NULL,
    [Fori_C_Tags] INT NULL,
    [Security_C_Tags] INT NULL,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Code_Shobe] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL
)
GO
-- CRM.Z_MVC Cls_C_Meeting (MA_C_Meeting).
CREATE TABLE [MA_C_Meeting] (
    [Code_C_Meeting] INT IDENTITY(1,1) PRIMARY KEY,
    [Date_C_Meeting] NVARCHAR(10) NULL,
    [Time_1] DATETIME NULL,
    [Time_2] DATETIME NULL,
    [Code_User_Meeting] INT NULL,
    [Code_Contacts] INT NULL,
    [Matn_C_Meeting] NVARCHAR(200) NULL,
    [Code_SL_Meeting] INT NULL,
    [Code_Campaign] INT NULL,
    [Noe_Makan] TINYINT NULL,
    [ADD_C_Meeting] NVARCHAR(100) NULL,
    [Fori_C_Meeting] TINYINT NULL,
    [BGM] TINYINT NOT NULL DEFAULT 0,
    [Level_U] TINYINT NOT NULL DEFAULT 1,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Code_Shobe] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL
)
GO
-- Survey: as the 1396/01/20 upgrade creates it; Status added for 013 Cls_C_Survey.
CREATE TABLE [C_Survey] (
    [Code_C_Survey] INT NOT NULL PRIMARY KEY,
    [Date_C_Survey] NVARCHAR(10) NOT NULL,
    [Code_SL_Survery] INT NOT NULL,
    [Rate_1] TINYINT NOT NULL,
    [Rate_2] TINYINT NOT NULL,
    [Rate_3] TINYINT NOT NULL,
    [Matn_C_Survey] NVARCHAR(200) NOT NULL,
    [Code_Contacts] INT NULL,
    [Code_F_Faktor] INT NULL,
    [Code_K_Khadamat] INT NULL,
    [Mobile] NVARCHAR(11) NULL,
    [Name_C_Survey] NVARCHAR(50) NOT NULL,
    [Fori_C_Survey] TINYINT NOT NULL,
    [Security_C_Survey] TINYINT NOT NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NOT NULL,
    [Code_Shobe] INT NOT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NOT NULL DEFAULT ''
)
GO
-- CRM.Z_MVC Cls_C_Survey.Z_Name_Table
CREATE VIEW [CRM_Survey_Header] AS SELECT * FROM [C_Survey]
GO

-- Calls (CRM.Z_MVC Cls_Tamas, table S_C_Tamas; Code_KH, Code_S, Code_M: the calls report, Mdls_Report.MDL_Report_S_Tamas).
CREATE TABLE [S_C_Tamas] (
    [Code_C_Tamas] INT NOT NULL PRIMARY KEY,
    [Date_C_Tamas] NVARCHAR(10) NULL,
    [Time_C_Tamas] DATETIME NULL,
    [Tel_C_Tamas] NVARCHAR(15) NULL,
    [Name_C_Tamas] NVARCHAR(50) NULL,
    [Fori] TINYINT NULL,
    [Code_Contacts] INT NULL,
    [Code_SL_Noe] INT NULL,
    [Code_SL_Elat] INT NULL,
    [Code_SL_Natije] INT NULL,
    [Matn_C_Tamas] NVARCHAR(200) NULL,
    [Code_Campaign] INT NULL,
    [Code_KH] INT NULL,
    [Code_S] INT NULL,
    [Code_M] INT NULL,
    [Level_U] TINYINT NOT NULL DEFAULT 1,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Code_Shobe] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL
)
GO
-- Call referrals; CRM.Z_MVC Cls_Tamas_Erja reads/writes them through V_C_Tamas_Erja.
CREATE TABLE [C_Tamas_Erja] (
    [Code_C_Tamas_Erja] BIGINT NOT NULL PRIMARY KEY,
    [Date_C_Tamas_Erja] NVARCHAR(10) NULL,
    [Code_SL_Note_Mozo] INT NULL,
    [Security_C_Tamas_Erja] INT NULL,
    [Fori_C_Tamas_Erja] INT NULL,
    [Matn_C_Tamas_Erja] NVARCHAR(200) NULL,
    [Code_User_Tamas_Erja] INT NULL,
    [Code_C_Tamas] INT NULL,
    [is_Read] INT NOT NULL DEFAULT 0,
    [BGS] INT NOT NULL DEFAULT 0,
    [Status] INT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Code_Shobe] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL
)
GO
CREATE VIEW [V_C_Tamas_Erja] AS SELECT * FROM [C_Tamas_Erja]
GO
-- Notes (CRM.Z_MVC Cls_C_Notes: "dbo.C_Notes").
CREATE TABLE [C_Notes] (
    [Code_C_Notes] INT NOT NULL PRIMARY KEY,
    [Date_C_Notes] NVARCHAR(10) NULL,
    [Time_C_Notes] DATETIME NULL,
    [Security_C_Notes] INT NULL,
    [Fori_C_Notes] INT NULL,
    [Matn_C_Notes] NVARCHAR(500) NULL,
    [Code_User_Notes] INT NULL,
    [is_Read] INT NOT NULL DEFAULT 0,
    [BGS] INT NOT NULL DEFAULT 0,
    [Status] INT NOT NULL DEFAULT 1,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Code_Shobe] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL
)
GO
-- Approvals on notes and referrals (CRM.Z_MVC Cls_Paraf: C_Paraf; frm_C_Paraf updates BGS/Status).
CREATE TABLE [C_Paraf] (
    [Code_C_Paraf] INT NOT NULL PRIMARY KEY,
    [Date_C_Paraf] NVARCHAR(10) NULL,
    [Matn_C_Paraf] NVARCHAR(200) NULL,
    [Time_C_Paraf] DATETIME NULL,
    [Code_User] INT NULL,
    [Status] BIT NOT NULL DEFAULT 1,
    [is_Read] BIT NOT NULL DEFAULT 0,
    [BGS] INT NOT NULL DEFAULT 0,
    [Code_C_Tamas_Erja] BIGINT NULL,
    [Code_C_Notes] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL
)
GO
-- Pop-up events (CRM.Z_MVC Cls_C_Event, identity key; read at start by MDL_Event_Load).
CREATE TABLE [Tbl_C_Event] (
    [Code_C_Event] INT IDENTITY(1,1) PRIMARY KEY,
    [Noe_C_Event] INT NULL,
    [Status_C_Event] INT NOT NULL DEFAULT 1,
    [Date_C_Event] NVARCHAR(10) NULL,
    [Time_C_Event] DATETIME NULL,
    [Fori_C_Event] INT NOT NULL DEFAULT 0,
    [Matn_C_Event] NVARCHAR(250) NULL,
    [Time_C_Recive] DATETIME NULL,
    [SysRecive] NVARCHAR(50) NULL,
    [Code_User] INT NULL,
    [Code_C_Event_GH] INT NULL,
    [Code_C_Andicator_Send] BIGINT NULL,
    [Code_C_Andicator_Recive] BIGINT NULL,
    [Code_Mail] INT NULL,
    [ID_RCV] INT NULL,
    [ID_Send] INT NULL,
    [Code_C_Notes] INT NULL,
    [Code_C_Paraf] INT NULL,
    [Code_C_Tamas_Erja] BIGINT NULL
)
GO

-- ------------------------------------------------------------------ letters (new forms)
CREATE TABLE [C_Andicator_Recive] (
    [Code_C_Andicator_Recive] BIGINT NOT NULL PRIMARY KEY,
    [SN_RC] NVARCHAR(25) NULL,
    [Date_RC] NVARCHAR(10) NULL,
    [Foriat_RC] INT NULL,
    [Security_RC] INT NULL,
    [Code_Contacts] INT NULL,
    [Date_RC_S] NVARCHAR(10) NULL,
    [Code_RC_Dabir] NVARCHAR(20) NULL,
    [Atf_RC] NVARCHAR(20) NULL,
    [Peyro_RC] NVARCHAR(20) NULL,
    [Code_User_RC] INT NULL,
    [Matn_RC] NVARCHAR(1000) NULL,
    [KeyMatn_RC] NVARCHAR(200) NULL,
    [BGM] INT NOT NULL DEFAULT 0,
    [Code_SL_Mozo] INT NULL,
    [Code_SL_Mohal] INT NULL,
    [Code_SL_Noe_Send] INT NULL,
    [Level_U] INT NOT NULL DEFAULT 1,
    [Status] INT NOT NULL DEFAULT 1,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Code_Shobe] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL,
    [Code_C_Proje] INT NULL,
    [Date_Y] NVARCHAR(10) NULL
)
GO
CREATE TABLE [C_Andicator_Send] (
    [Code_C_Andicator_Send] BIGINT NOT NULL PRIMARY KEY,
    [Date_SC] NVARCHAR(10) NULL,
    [Foriat_SC] INT NULL,
    [Security_SC] INT NULL,
    [Code_Contacts] INT NULL,
    [Code_SC_Dabir] NVARCHAR(20) NULL,
    [Atf_SC] NVARCHAR(20) NULL,
    [Peyro_SC] NVARCHAR(20) NULL,
    [Code_User_SC] INT NULL,
    [Code_User_SC2] INT NULL,
    [KeyMatn_SC] NVARCHAR(200) NULL,
    [BGM] INT NOT NULL DEFAULT 0,
    [Code_SL_Mozo] INT NULL,
    [Code_SL_Noe_Send] INT NULL,
    [Level_U] INT NOT NULL DEFAULT 1,
    [Status] INT NOT NULL DEFAULT 1,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Code_Shobe] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL,
    [Code_C_Proje] INT NULL,
    [Date_Y] NVARCHAR(10) NULL
)
GO
-- Copies of a letter (CRM.Z_MVC Cls_C_Andicator_Copy, identity key; Frm_C_Andicator_Send copies rows
-- into a temporary table with SELECT * INTO).
CREATE TABLE [C_Andicator_Copy] (
    [Code_C_Andicator_Copy] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_C_Andicator_Recive] BIGINT NULL,
    [Code_C_Andicator_Send] BIGINT NULL,
    [Matn_C_Andicator_Copy] NVARCHAR(200) NULL,
    [Code_Contacts] INT NULL,
    [Code_User] INT NULL
)
GO
CREATE TABLE [Tbl_C_Andicator_Docs] (
    [Code_C_Andicator_Docs] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_C_Andicator_Send] BIGINT NULL,
    [Data_Docs] VARBINARY(MAX) NULL,
    [G_ID_Docs] NVARCHAR(200) NULL,
    [Date_Edit] DATETIME NULL,
    [KeyExport] NVARCHAR(MAX) NULL
)
GO

-- ------------------------------------------------------------------ sales, services, cash
-- Lookups mirrored from the accounting side (lookup controls read Code/Name; Code_F_Dore/BGN filter).
CREATE TABLE [TM_F_Anbar] (
    [Code_F_Anbar] INT NOT NULL PRIMARY KEY,
    [Name_F_Anbar] NVARCHAR(50) NOT NULL,
    [Code_F_Dore] INT NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1
)
GO
CREATE TABLE [TM_F_Sandogh] (
    [Code_F_Sandogh] INT NOT NULL PRIMARY KEY,
    [Name_F_Sandogh] NVARCHAR(50) NOT NULL,
    [Code_F_Dore] INT NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1
)
GO
CREATE TABLE [TM_F_Bank] (
    [Code_F_Bank] INT NOT NULL PRIMARY KEY,
    [Name_F_Bank] NVARCHAR(50) NOT NULL,
    [Code_F_Dore] INT NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1
)
GO
-- As the 1397/01/11 upgrade creates it.
CREATE TABLE [TM_F_Hesab] (
    [Code_F_Hesab] INT NOT NULL,
    [SN_F_Hesab] NVARCHAR(50) NOT NULL,
    [Name_F_Hesab] NVARCHAR(50) NOT NULL,
    [Code_F_Dore] INT NOT NULL,
    [BGN] TINYINT NOT NULL
)
GO
-- Bank records of CRM.Z_MVC Cls_F_Bank.
CREATE TABLE [F_Bank] (
    [Code_F_Bank] INT NOT NULL PRIMARY KEY,
    [Name_F_Bank] NVARCHAR(50) NOT NULL,
    [Code_F_Dore] INT NULL,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [BGN] TINYINT NOT NULL DEFAULT 1
)
GO
-- Goods of the sales invoices (CRM.Z_MVC Cls_F_Kala; frm_F_Faktor_DTL reads them as V_F_Kala).
CREATE TABLE [F_Kala] (
    [Code_F_Kala] BIGINT NOT NULL PRIMARY KEY,
    [Name_F_Kala] NVARCHAR(70) NOT NULL,
    [SN_F_Kala] NVARCHAR(20) NULL,
    [Matn_F_Kala] NVARCHAR(50) NULL,
    [Min_F_Kala] INT NULL,
    [Max_F_Kala] INT NULL,
    [Code_F_Vahed] BIGINT NULL,
    [Vahed_F_Kala] NVARCHAR(50) NULL,
    [Groh_F_Kala] NVARCHAR(50) NULL,
    [Noe_F_Kala] NVARCHAR(50) NULL,
    [Price_F_Kala_1] MONEY NOT NULL DEFAULT 0,
    [Price_F_Kala_2] MONEY NOT NULL DEFAULT 0,
    [Price_F_Kala_3] MONEY NOT NULL DEFAULT 0,
    [Code_F_Dore] INT NULL,
    [Status] TINYINT NOT NULL DEFAULT 1
)
GO
CREATE VIEW [V_F_Kala] AS SELECT * FROM [F_Kala]
GO
-- As the 1396/07/20 upgrade leaves it (a placeholder row of nulls).
CREATE VIEW [V_F_Vahed_K] AS SELECT NULL AS [Code_KVH], NULL AS [Code_F_Kala], NULL AS [Name_VH], NULL AS [Code_F_Vahed], NULL AS [Num_KVH], NULL AS [Zarib], NULL AS [Tolerans], NULL AS [BGN], 0 AS [Code_F_Dore]
GO

-- Sales invoices (CRM.Z_MVC Cls_F_Faktor; the upgrade adds Afzayesh_Price/Afzayesh_Darsad).
CREATE TABLE [F_Faktor] (
    [Code_F_Faktor] INT NOT NULL PRIMARY KEY,
    [Date_F_Faktor] NVARCHAR(10) NOT NULL,
    [SN_F_Faktor] NVARCHAR(12) NULL,
    [Name_F_Faktor] NVARCHAR(50) NULL,
    [Tavasot] NVARCHAR(50) NULL,
    [Tel_F_Faktor] NVARCHAR(11) NULL,
    [Code_Contacts] INT NULL,
    [Code_Campaign] INT NULL,
    [Code_Contacts_Moaref] INT NULL,
    [Porsant_Price] MONEY NOT NULL DEFAULT 0,
    [Porsant_Darsad] INT NOT NULL DEFAULT 0,
    [Date_F_Peygiri] NVARCHAR(10) NULL,
    [Code_F_Faktor_B] INT NULL,
    [Code_SL_Tasvie] INT NULL,
    [Afzayesh_Price] MONEY NOT NULL DEFAULT 0,
    [Afzayesh_Darsad] REAL NOT NULL DEFAULT 0,
    [BGM] TINYINT NOT NULL DEFAULT 0,
    [Noe_F_Faktor] TINYINT NOT NULL DEFAULT 1,
    [IS_Mal] BIT NOT NULL DEFAULT 0,
    [Price_Kol] MONEY NOT NULL DEFAULT 0,
    [Matn_F_Faktor] NVARCHAR(200) NULL,
    [Takhfif_F_Faktor] MONEY NOT NULL DEFAULT 0,
    [Price_Bon] MONEY NOT NULL DEFAULT 0,
    [Price_Mal] MONEY NOT NULL DEFAULT 0,
    [Code_F_Dore] INT NULL,
    [Level_U] TINYINT NOT NULL DEFAULT 1,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Code_Shobe] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL
)
GO
-- Invoice lines (identity key; the record layer MERGEs them).
CREATE TABLE [F_Faktor_DTL] (
    [Code_F_Faktor_DTL] BIGINT IDENTITY(1,1) PRIMARY KEY,
    [Code_F_Faktor] INT NOT NULL,
    [Code_F_Anbar] INT NULL,
    [Code_F_Kala] BIGINT NULL,
    [Name_F_Kala] NVARCHAR(50) NULL,
    [Code_F_Vahed] INT NULL,
    [Sharh_Kala] NVARCHAR(50) NULL,
    [Code_SL_Foroshande] INT NULL,
    [Price_Kala] MONEY NOT NULL DEFAULT 0,
    [Takhfif_Kala] MONEY NOT NULL DEFAULT 0,
    [Num_Kala] DECIMAL(18,3) NOT NULL DEFAULT 0,
    [Zarib_Kala] DECIMAL(18,3) NOT NULL DEFAULT 1,
    [Vahed_Kala] NVARCHAR(50) NULL,
    [Takhfif_Kala_P] MONEY NOT NULL DEFAULT 0,
    [Noe_F_Faktor_DTL] INT NULL
)
GO
CREATE VIEW [TBL_F_Faktor] AS SELECT * FROM [F_Faktor]
GO
CREATE VIEW [V_F_Faktor] AS SELECT * FROM [F_Faktor]
GO
CREATE VIEW [V_F_Faktor_DTL] AS SELECT * FROM [F_Faktor_DTL]
GO

-- Receipts and payments in cash/cheque/transfer (frm_ACC_Sanad, UC_RPT_Naghd; CRM.Z_MVC Cls_F_Naghd).
CREATE TABLE [F_Naghd] (
    [Code_F_Naghd] INT NOT NULL PRIMARY KEY,
    [Date_F_Naghd] NVARCHAR(10) NOT NULL,
    [SN_F_Naghd] NVARCHAR(12) NULL,
    [Code_Contacts] INT NULL,
    [Tavasot] NVARCHAR(50) NULL,
    [Code_F_Faktor] INT NULL,
    [Code_K_Khadamat] INT NULL,
    [BGM] TINYINT NOT NULL DEFAULT 0,
    [Noe_F_Naghd] TINYINT NOT NULL DEFAULT 0,
    [Price_F_Naghd] MONEY NOT NULL DEFAULT 0,
    [Matn_F_Naghd] NVARCHAR(200) NULL,
    [Code_F_Dore] INT NULL,
    [Code_F_Sandogh] INT NULL,
    [CH_IS] TINYINT NOT NULL DEFAULT 0,
    [Naghd_Noe] NVARCHAR(50) NULL,
    [CH_Hesab] NVARCHAR(15) NULL,
    [CH_Code] NVARCHAR(10) NULL,
    [CH_Code_Bank] INT NULL,
    [CH_Shobe] NVARCHAR(50) NULL,
    [CH_Sarresid] NVARCHAR(10) NULL,
    [VR_Peygiri] NVARCHAR(10) NULL,
    [VR_Erja] NVARCHAR(10) NULL,
    [VR_Code_Hesab] INT NULL,
    [VR_Date] NVARCHAR(10) NULL,
    [Level_U] TINYINT NOT NULL DEFAULT 1,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Code_Shobe] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL
)
GO
-- CRM.Z_MVC Cls_F_Naghd.Z_Name_Table
CREATE VIEW [zh_F_Naghd_Detail] AS SELECT * FROM [F_Naghd]
GO
-- Amount paid per invoice (CRM.Z_MVC Cls_F_Faktor.Price_Mande reads dbo.TBL_Pardakht.Price by Code_F_Faktor).
CREATE VIEW [TBL_Pardakht] AS SELECT [Code_F_Faktor], SUM([Price_F_Naghd]) AS [Price] FROM [F_Naghd] WHERE [Code_F_Faktor] IS NOT NULL GROUP BY [Code_F_Faktor]
GO
-- Payments, as the 1397/05/01 upgrade creates them.
CREATE TABLE [F_N_Pardakht] (
    [Code_F_Pardakht] INT NOT NULL PRIMARY KEY,
    [Date_F_Pardakht] NVARCHAR(10) NOT NULL,
    [SN_F_Pardakht] NVARCHAR(12) NOT NULL,
    [Code_Contacts] INT NOT NULL,
    [Tavasot] NVARCHAR(50) NOT NULL,
    [Code_F_Faktor] INT NULL,
    [Code_K_Khadamat] INT NULL,
    [BGM] TINYINT NOT NULL,
    [Price_F_Pardakht] MONEY NOT NULL,
    [Matn_F_Pardakht] NVARCHAR(200) NOT NULL,
    [Code_F_Dore] INT NULL,
    [Code_F_Sandogh] INT NOT NULL,
    [CH_IS] TINYINT NOT NULL,
    [CH_Code] NVARCHAR(10) NULL,
    [CH_Sarresid] NVARCHAR(10) NULL,
    [Level_U] TINYINT NOT NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NOT NULL,
    [Code_Shobe] INT NOT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NOT NULL DEFAULT ''
)
GO
-- Expenses, as the 1396/01/20 upgrade creates them (Status for 013 Cls_F_Hazine).
CREATE TABLE [F_Hazine] (
    [Code_F_Hazine] INT NOT NULL PRIMARY KEY,
    [Date_F_Hazine] NVARCHAR(10) NOT NULL,
    [SN_F_Hazine] NVARCHAR(12) NOT NULL,
    [Tavasot] NVARCHAR(50) NOT NULL,
    [BGM] TINYINT NOT NULL,
    [Noe_F_Hazine] TINYINT NOT NULL,
    [Price_F_Hazine] MONEY NOT NULL,
    [Matn_F_Hazine] NVARCHAR(200) NOT NULL,
    [Code_F_Dore] INT NOT NULL,
    [Code_F_Sandogh] INT NOT NULL,
    [Code_SL_Sarfasl] INT NOT NULL,
    [CH_IS] BIT NOT NULL,
    [CH_Hesab] NVARCHAR(15) NULL,
    [CH_Code] NVARCHAR(10) NULL,
    [CH_Code_Bank] INT NULL,
    [CH_Shobe] NVARCHAR(50) NULL,
    [CH_Sarresid] NVARCHAR(10) NULL,
    [Level_U] TINYINT NOT NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NOT NULL,
    [Code_Shobe] INT NOT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NOT NULL DEFAULT ''
)
GO
-- CRM.Z_MVC Cls_F_Hazine.Z_Name_Table
CREATE VIEW [Tbl_F_Hazine] AS SELECT * FROM [F_Hazine]
GO

-- Services: items, appointments, service invoices.
CREATE TABLE [K_Kala] (
    [Code_K_Kala] INT NOT NULL PRIMARY KEY,
    [Name_K_Kala] NVARCHAR(70) NOT NULL,
    [SN_K_Kala] NVARCHAR(20) NULL,
    [Matn_K_Kala] NVARCHAR(50) NULL,
    [Code_SL_Vahed] INT NULL,
    [Price_K_Kala_1] MONEY NOT NULL DEFAULT 0,
    [Price_K_Kala_2] MONEY NOT NULL DEFAULT 0,
    [Price_K_Kala_3] MONEY NOT NULL DEFAULT 0,
    [Level_U] TINYINT NOT NULL DEFAULT 1,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Code_Shobe] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL
)
GO
-- CRM.Z_MVC Cls_K_Kala.Z_Name_Table
CREATE VIEW [V_K_Kala] AS SELECT * FROM [K_Kala]
GO
-- Appointments (Code_SL_Reserv as the 1395/12/09 upgrade renames it).
CREATE TABLE [K_Nobat] (
    [Code_K_Nobat] INT NOT NULL PRIMARY KEY,
    [Date_K_Nobat] NVARCHAR(10) NOT NULL,
    [Code_Contacts] INT NULL,
    [Code_SL_Reserv] INT NULL,
    [Time_K_Nobat] DATETIME NULL,
    [Time_P_Nobat] DATETIME NULL,
    [Matn_K_Nobat] NVARCHAR(200) NULL,
    [Code_K_Khadamat] INT NULL,
    [Level_U] TINYINT NOT NULL DEFAULT 1,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Code_Shobe] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL
)
GO
-- As the 1396/01/20 upgrade creates it (lines go with their appointment).
CREATE TABLE [K_Nobat_DTL] (
    [Code_K_Nobat_DTL] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_K_Nobat] INT NOT NULL,
    [Code_K_Kala] INT NOT NULL,
    CONSTRAINT [FK_K_Nobat_DTL_K_Nobat] FOREIGN KEY ([Code_K_Nobat]) REFERENCES [K_Nobat] ([Code_K_Nobat]) ON UPDATE CASCADE ON DELETE CASCADE
)
GO
-- Service invoices (CRM.Z_MVC Cls_K_Khadamat; the upgrade adds Code_K_Nobat).
CREATE TABLE [K_Khadamat] (
    [Code_K_Khadamat] INT NOT NULL PRIMARY KEY,
    [Date_K_Khadamat] NVARCHAR(10) NOT NULL,
    [SN_K_Khadamat] NVARCHAR(12) NULL,
    [Matn_K_Khadamat] NVARCHAR(200) NULL,
    [Name_K_Khadamat] NVARCHAR(50) NULL,
    [Tavasot] NVARCHAR(50) NULL,
    [Tel_K_Khadamat] NVARCHAR(11) NULL,
    [Code_Contacts] INT NULL,
    [Code_Campaign] INT NULL,
    [Code_Contacts_Moaref] INT NULL,
    [Code_K_Nobat] INT NULL,
    [Porsant_Price] MONEY NOT NULL DEFAULT 0,
    [Porsant_Darsad] REAL NOT NULL DEFAULT 0,
    [Date_F_Peygiri] NVARCHAR(10) NULL,
    [Code_SL_Tasvie] INT NULL,
    [BGM] TINYINT NOT NULL DEFAULT 0,
    [IS_Mal] BIT NOT NULL DEFAULT 0,
    [Price_Kol] MONEY NOT NULL DEFAULT 0,
    [Takhfif_K_Khadamat] MONEY NOT NULL DEFAULT 0,
    [Price_Bon] MONEY NOT NULL DEFAULT 0,
    [Price_Mal] MONEY NOT NULL DEFAULT 0,
    [Code_F_Dore] INT NULL,
    [Level_U] TINYINT NOT NULL DEFAULT 1,
    [Status] TINYINT NOT NULL DEFAULT 1,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Code_Shobe] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL
)
GO
-- CRM.Z_MVC Cls_K_Khadamat.Z_Name_Table
CREATE VIEW [tb_K_Khadamat] AS SELECT * FROM [K_Khadamat]
GO
CREATE TABLE [K_Khadamat_DTL] (
    [Code_K_Khadamat_DTL] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_K_Khadamat] INT NOT NULL,
    [Code_K_Kala] INT NOT NULL,
    [Sharh_Kala] NVARCHAR(50) NULL,
    [Code_SL_Foroshande] INT NULL,
    [Price_Kala] MONEY NOT NULL DEFAULT 0,
    [Takhfif_Kala] MONEY NOT NULL DEFAULT 0,
    [Num_Kala] DECIMAL(18,3) NOT NULL DEFAULT 0,
    [Takhfif_Kala_P] MONEY NOT NULL DEFAULT 0
)
GO

-- ------------------------------------------------------------------ SMS, e-mail, FTP, holidays
-- Sent messages: CRM (Mdls.Event_Save, frm_Prv) says SMS_Send, RALVELIN.EMVC.Subs Cls_SMS_Send says Tbl_SMS_Send
-- (identity ID_Send; Mdl_SMS reads Max(ID_Send) and sets Time_Delivery).
CREATE TABLE [SMS_Send] (
    [ID_Send] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_SMS] BIGINT NULL,
    [Mobile] NVARCHAR(15) NULL,
    [Onvan] NVARCHAR(50) NULL,
    [Matn_Send] NVARCHAR(1000) NULL,
    [Date_Send] NVARCHAR(10) NULL,
    [Time_Send] DATETIME NULL,
    [Refrence] BIGINT NULL,
    [Code_IPn] INT NULL,
    [SMS_Copy] NVARCHAR(50) NULL,
    [Time_Delivery] DATETIME NULL,
    [Code_User] INT NULL,
    [BGN] TINYINT NOT NULL DEFAULT 0,
    [Noe_CRM] INT NULL
)
GO
CREATE VIEW [Tbl_SMS_Send] AS SELECT * FROM [SMS_Send]
GO
-- Received messages of RALVELIN.EMVC.Subs Cls_SMS_Recive (table SMS_Receive; the column names are the class's own).
CREATE TABLE [SMS_Receive] (
    [Code_____SMSr] INT IDENTITY(1,1) PRIMARY KEY,
    [Mobile_______] NVARCHAR(15) NULL,
    [Matn_Receiv_____] NVARCHAR(500) NULL,
    [Date_Receive____] NVARCHAR(10) NULL,
    [Time_Receive___] DATETIME NULL,
    [Code_Namad] INT NULL,
    [Code_______SMS] BIGINT NULL,
    [SMS_____Copy____] NVARCHAR(50) NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1
)
GO
-- Received messages as the CRM forms read them (Mdls.Event_Save, frm_E_Event_Show).
CREATE VIEW [SMS_Recive] AS SELECT [Code_____SMSr] AS [ID_RCV], [Code_______SMS] AS [Code_SMS], [Mobile_______] AS [Mobile],
    [Matn_Receiv_____] AS [Matn_Rcv], [Date_Receive____] AS [Date_Rcv], [Time_Receive___] AS [Time_Rcv],
    [Code_Namad] AS [Code_IPn], [SMS_____Copy____] AS [SMS_Copy] FROM [SMS_Receive]
GO
-- SMS provider accounts (RALVELIN.EMVC.Subs Cls_SMS_Panel, key Code_Namad).
CREATE TABLE [SMS_Panel] (
    [Code_Namad] INT NOT NULL PRIMARY KEY,
    [Name_____Namad] NVARCHAR(50) NULL,
    [User_____Namad] NVARCHAR(50) NULL,
    [Pass_____Namad] NVARCHAR(50) NULL,
    [GID_IP] NVARCHAR(50) NULL,
    [IS_Proxy____] BIT NOT NULL DEFAULT 0,
    [Proxy_Port] INT NULL,
    [Proxy_Add__] NVARCHAR(50) NULL,
    [Proxy_____User] NVARCHAR(50) NULL,
    [Proxy_____Pass] NVARCHAR(50) NULL,
    [BGN__] BIT NOT NULL DEFAULT 1,
    [NO___Namad] BIT NOT NULL DEFAULT 0,
    [Length_IPn______] MONEY NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1
)
GO
-- RALVELIN.EMVC.Subs Cls_SMS_I_Setting
CREATE TABLE [SMS_I_Setting] (
    [Code_I_Setting] INT NOT NULL PRIMARY KEY,
    [Code_IPn] INT NULL,
    [Timer] INT NULL,
    [IS_I_Def] INT NULL,
    [IS_I_GSM] INT NULL,
    [IS_Timer] INT NULL
)
GO
-- RALVELIN.EMVC.Subs Cls_SMS_Setting (GSM modem settings)
CREATE TABLE [SMS_Setting] (
    [ID_Setting] INT NOT NULL PRIMARY KEY,
    [SendTimeout] INT NULL,
    [SendInterval] INT NULL,
    [RetryTimes] INT NULL,
    [M_Error] INT NULL,
    [CM_SMSValidity] INT NULL,
    [AutoDeleteNewSMS] INT NULL,
    [AutoDeleteAllReport] INT NULL,
    [CM_ConnectionMode] INT NULL,
    [CM_Protocol] INT NULL,
    [CM_Port] INT NULL,
    [Parameter] NVARCHAR(MAX) NULL,
    [RequestDeliveryReport] INT NULL,
    [PINCode] NVARCHAR(15) NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1
)
GO
-- RALVELIN.EMVC.Subs Cls_SMS_Template
CREATE TABLE [SMS_Template] (
    [Code_SMS_Template] INT NOT NULL PRIMARY KEY,
    [Name_SMS_Template] NVARCHAR(50) NULL,
    [Matn_SMS_Template] NVARCHAR(500) NULL
)
GO
-- Automatic SMS texts per record type (frm_S_SMS_Setting, Mdls_SMS.MDL_SMS_Send_Save).
CREATE TABLE [SMS_Setting_Send] (
    [ID_SSS] INT NOT NULL PRIMARY KEY,
    [Noe_Form] TINYINT NOT NULL,
    [Name_SS] NVARCHAR(50) NULL,
    [IS_SMS] TINYINT NOT NULL DEFAULT 0,
    [Noe_Send] INT NOT NULL DEFAULT 0,
    [Matn_SMS] NVARCHAR(1500) NULL,
    [Code_Shobe] INT NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [Save_Setting] NVARCHAR(50) NULL,
    [Level_U] TINYINT NOT NULL DEFAULT 1
)
GO
-- CRM.Z_MVC Cls_SMS_Setting_Send names the table Tbl_SMS_Setting_Send and the flag IS_SMS_Auto.
CREATE VIEW [Tbl_SMS_Setting_Send] AS SELECT [ID_SSS], [Noe_Form], [Name_SS], [IS_SMS] AS [IS_SMS_Auto], [Noe_Send], [Matn_SMS], [Code_Shobe], [Code_User], [BGN], [Date_Update], [Save_Setting], [Level_U] FROM [SMS_Setting_Send]
GO
-- Received e-mail (Mdls.Event_Save, frm_E_Event_Show).
CREATE TABLE [Email_Recive] (
    [Code_Mail] INT IDENTITY(1,1) PRIMARY KEY,
    [From_Mail] NVARCHAR(100) NULL,
    [Name_Mail] NVARCHAR(100) NULL,
    [To_Mail] NVARCHAR(250) NULL,
    [Subject_Mail] NVARCHAR(250) NULL,
    [Mail_Copy] NVARCHAR(50) NULL,
    [Date_Mail] DATETIME NULL,
    [Mail_Data] VARBINARY(MAX) NULL
)
GO
-- Sent e-mail (Z_Email.Send keeps each mail it sends), shaped as Email_Recive.
CREATE TABLE [Email_Send] (
    [Code_Mail] INT IDENTITY(1,1) PRIMARY KEY,
    [From_Mail] NVARCHAR(100) NULL,
    [Name_Mail] NVARCHAR(100) NULL,
    [To_Mail] NVARCHAR(250) NULL,
    [Subject_Mail] NVARCHAR(250) NULL,
    [Mail_Copy] NVARCHAR(50) NULL,
    [Date_Mail] DATETIME NULL,
    [Mail_Data] VARBINARY(MAX) NULL
)
GO
-- RALVELIN.EMVC.Subs Cls_Email_Server (columns named as its properties and as Cls_Email_User names them).
CREATE TABLE [Email_Server] (
    [ID_S_Email] INT NOT NULL PRIMARY KEY,
    [Email_Add] NVARCHAR(50) NULL,
    [Email_Server] NVARCHAR(50) NULL,
    [Email_Port] INT NULL,
    [Email_SSL] BIT NOT NULL DEFAULT 0,
    [Email_User] NVARCHAR(50) NULL,
    [Email_Pass] NVARCHAR(50) NULL,
    [Email_Server_pop3] NVARCHAR(50) NULL,
    [Email_Port_pop3] INT NULL,
    [Code_User] INT NULL
)
GO
-- RALVELIN.EMVC.Subs Cls_Email_User (identity ID_U_Email); RALVELIN.Email reads it by @Code_User.
CREATE TABLE [Email_User] (
    [ID_U_Email] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_User] INT NULL,
    [Noe_Email] BIT NOT NULL DEFAULT 0,
    [Email_Add] NVARCHAR(50) NULL,
    [Email_Server] NVARCHAR(50) NULL,
    [Email_Port] INT NULL,
    [Email_SSL] BIT NOT NULL DEFAULT 0,
    [Email_User] NVARCHAR(50) NULL,
    [Email_Pass] NVARCHAR(50) NULL,
    [Email_Read] BIT NOT NULL DEFAULT 0,
    [Email_Server_pop3] NVARCHAR(50) NULL,
    [Email_Port_pop3] INT NULL
)
GO
-- RALVELIN.EMVC.Subs Cls_FTP_Server (columns named as its properties).
CREATE TABLE [FTP_Server] (
    [Code_FTP] SMALLINT NOT NULL PRIMARY KEY,
    [Name_FTP] NVARCHAR(50) NULL,
    [Type_FTP] BIT NOT NULL DEFAULT 0,
    [Address_FTP] NVARCHAR(50) NULL,
    [User_FTP] NVARCHAR(50) NULL,
    [Pass_FTP] NVARCHAR(50) NULL,
    [PreWord] NVARCHAR(50) NULL,
    [IS_ZIP] BIT NOT NULL DEFAULT 0,
    [IsEncrypted] BIT NOT NULL DEFAULT 0,
    [ENC_Pass] NVARCHAR(50) NULL,
    [BeginFlag] BIT NOT NULL DEFAULT 1
)
GO
-- Holidays and occasions (RALVELIN.EMVC.Subs CLs_S_Monasebat, identity ID_S_Monasebat; Date 'mm/dd').
CREATE TABLE [Monasebat] (
    [ID_S_Monasebat] INT IDENTITY(1,1) PRIMARY KEY,
    [Noe_S_Monasebat] INT NULL,
    [Name_Noe_S] NVARCHAR(20) NULL,
    [Name_S_Monasebat] NVARCHAR(50) NULL,
    [Date_S_Monasebat] NVARCHAR(5) NULL,
    [Noe_Tatil] INT NULL,
    [Name_Noe_Tatil] NVARCHAR(50) NULL,
    [Matn_S_Monasebat] NVARCHAR(50) NULL,
    [Status] INT NOT NULL DEFAULT 1,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL
)
GO

-- ------------------------------------------------------------------ form maker (RALVELIN.Tools)
-- FM_View_List reads FM_Object at start (IS_Tree=1 And IS_DELETE=0; Name_Table_Parent; Name_Tree; Name).
-- A designed table's fields are its IS_Tree=0 rows: Name, JSON_Object (a JSON FM_Object), View_Index
-- (frm_FM_Filde.Save_Column writes them; frm_FM_Table, frm_FM_New and FM_View_List read them).
CREATE TABLE [FM_Object] (
    [ID] INT IDENTITY(1,1) PRIMARY KEY,
    [Name_Table] NVARCHAR(100) NOT NULL,
    [Name] NVARCHAR(100) NULL,
    [Name_Tree] NVARCHAR(100) NULL,
    [Name_Table_Parent] NVARCHAR(100) NULL,
    [IS_Tree] BIT NOT NULL DEFAULT 0,
    [IS_DELETE] BIT NOT NULL DEFAULT 0,
    [JSON_Object] NVARCHAR(MAX) NULL,
    [View_Index] INT NOT NULL DEFAULT 0
)
GO
CREATE TABLE [FM_Files] (
    [Name_Table] NVARCHAR(100) NOT NULL,
    [Table_Name] NVARCHAR(100) NULL,
    [Documents_Table] NVARCHAR(100) NULL,
    [Columns] NVARCHAR(MAX) NULL,
    [Columns1] NVARCHAR(MAX) NULL,
    [Columns2] NVARCHAR(MAX) NULL
)
GO
CREATE TABLE [FM_Table] (
    [Name] NVARCHAR(100) NOT NULL PRIMARY KEY,
    [Setting] NVARCHAR(MAX) NULL
)
GO
CREATE TABLE [FM_Filde] (
    [ID] INT NOT NULL,
    [Name] NVARCHAR(100) NOT NULL,
    [Table_Name] NVARCHAR(100) NOT NULL,
    [Filde_Caption] NVARCHAR(100) NULL,
    [Filde_Type] INT NULL,
    [Filde_Long] INT NULL,
    [Filde_Def] NVARCHAR(100) NULL,
    [Filde_TYPE_ID] INT NULL,
    [Filde_No_NULL] BIT NOT NULL DEFAULT 0,
    [Filde_IS_HIDE] BIT NOT NULL DEFAULT 0,
    [Filde_IS_Lock] BIT NOT NULL DEFAULT 0,
    [Filde_IS_Index] BIT NOT NULL DEFAULT 0,
    [Filde_Table_Name] NVARCHAR(100) NULL,
    [Filde_Control_Name] NVARCHAR(100) NULL,
    [Filde_Title] NVARCHAR(100) NULL,
    [Filde_Order] INT NULL,
    PRIMARY KEY ([Table_Name], [ID])
)
GO
CREATE TABLE [FM_Tab] (
    [Tab] NVARCHAR(100) NOT NULL,
    [Name_Table] NVARCHAR(100) NULL
)
GO
CREATE TABLE [Cl__Tables] (
    [Name_Table] NVARCHAR(100) NOT NULL PRIMARY KEY
)
GO
-- Attachments of form-maker records (FM_Create_Object default E_AtachDBName "E_Atachment":
-- File_Atach, Table_Code, ID_Code, Noe_File, Pass, Atach). In this database the name is a table.
CREATE TABLE [E_Atachment] (
    [ID] INT IDENTITY(1,1) PRIMARY KEY,
    [File_Atach] NVARCHAR(250) NULL,
    [Table_Code] NVARCHAR(100) NOT NULL,
    [ID_Code] INT NOT NULL,
    [Noe_File] NVARCHAR(20) NULL,
    [Pass] NVARCHAR(250) NULL,
    [Atach] VARBINARY(MAX) NULL
)
GO

-- ------------------------------------------------------------------ older CRM forms
-- The older forms (frm_C_Contact, frm_AN_*, frm_C_Jalase, frm_KH_*, ...) send positional
-- INSERTs; the column order below is the order of their VALUES lists.
CREATE TABLE [C_Contact] (
    [Code_CRM] INT NOT NULL PRIMARY KEY,
    [Onvan] NVARCHAR(50) NULL,
    [Name_CRM] NVARCHAR(50) NULL,
    [Fame_CRM] NVARCHAR(50) NULL,
    [Date_T] NVARCHAR(10) NULL,
    [Code_C_Madrak] INT NULL,
    [Code_C_Groh] INT NULL,
    [Tel] NVARCHAR(15) NULL,
    [Tel2] NVARCHAR(15) NULL,
    [Fax] NVARCHAR(15) NULL,
    [Mobile] NVARCHAR(15) NULL,
    [Code_C_City] INT NULL,
    [Add_CRM] NVARCHAR(250) NULL,
    [Email] NVARCHAR(50) NULL,
    [Site] NVARCHAR(50) NULL,
    [Code_C_First] INT NULL,
    [Code_C_Tamas] INT NULL,
    [Matn] NVARCHAR(500) NULL,
    [Code_Co] INT NULL,
    [Code_C_Noe] INT NULL,
    [Code_C_Soft] INT NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL
)
GO
CREATE TABLE [C_Company] (
    [Code_Co] INT NOT NULL PRIMARY KEY,
    [Name_Co] NVARCHAR(50) NULL,
    [Code_PCo] NVARCHAR(20) NULL,
    [Tel] NVARCHAR(15) NULL,
    [Tel2] NVARCHAR(15) NULL,
    [Fax] NVARCHAR(15) NULL,
    [Mobile] NVARCHAR(15) NULL,
    [Code_C_City] INT NULL,
    [Add_CRM] NVARCHAR(250) NULL,
    [Email] NVARCHAR(50) NULL,
    [Site] NVARCHAR(50) NULL,
    [Matn] NVARCHAR(500) NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_User] INT NULL
)
GO
CREATE TABLE [C_Software] (
    [Code_C_Soft] INT NOT NULL PRIMARY KEY,
    [Name_So] NVARCHAR(50) NULL,
    [Privador] NVARCHAR(250) NULL,
    [Select_SQL] NVARCHAR(MAX) NULL,
    [Code_User] INT NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1
)
GO
-- Pick lists of the older forms (lookups read Code_x and Name_x).
CREATE TABLE [C_City] ([Code_C_City] INT NOT NULL PRIMARY KEY, [Name_C_City] NVARCHAR(50) NOT NULL)
GO
CREATE TABLE [C_Madrak] ([Code_C_Madrak] INT NOT NULL PRIMARY KEY, [Name_C_Madrak] NVARCHAR(50) NOT NULL)
GO
CREATE TABLE [C_Noe] ([Code_C_Noe] INT NOT NULL PRIMARY KEY, [Name_C_Noe] NVARCHAR(50) NOT NULL)
GO
CREATE TABLE [C_First] ([Code_C_First] INT NOT NULL PRIMARY KEY, [Name_C_First] NVARCHAR(50) NOT NULL)
GO
CREATE TABLE [C_Tamas] ([Code_C_Tamas] INT NOT NULL PRIMARY KEY, [Name_C_Tamas] NVARCHAR(50) NOT NULL)
GO
CREATE TABLE [C_Mozo] ([Code_C_Mozo] INT NOT NULL PRIMARY KEY, [Name_C_Mozo] NVARCHAR(50) NOT NULL)
GO
CREATE TABLE [C_Proje] ([Code_C_Proje] INT NOT NULL PRIMARY KEY, [Name_C_Proje] NVARCHAR(50) NOT NULL)
GO
CREATE TABLE [C_Semat] ([Code_C_Semat] INT NOT NULL PRIMARY KEY, [Name_C_Semat] NVARCHAR(50) NOT NULL)
GO
CREATE TABLE [S_Vahed] ([Code_S_Vahed] INT NOT NULL PRIMARY KEY, [Name_S_Vahed] NVARCHAR(50) NOT NULL)
GO
CREATE TABLE [C_Groh] ([Code_C_Groh] INT NOT NULL PRIMARY KEY, [Name_C_Groh] NVARCHAR(50) NOT NULL, [Code_C_GH] INT NULL, [NG] NVARCHAR(50) NULL)
GO
CREATE TABLE [AN_Mozo] ([Code_AN_Mozo] INT NOT NULL PRIMARY KEY, [Name_AN_Mozo] NVARCHAR(50) NOT NULL)
GO
CREATE TABLE [AN_Mohal] ([Code_AN_Mohal] INT NOT NULL PRIMARY KEY, [Name_AN_Mohal] NVARCHAR(50) NOT NULL)
GO
CREATE TABLE [AN_Noe_Send] ([Code_AN_Noe_Send] INT NOT NULL PRIMARY KEY, [Name_AN_Noe_Send] NVARCHAR(50) NOT NULL)
GO

-- Older letters: the older forms (Frm_AN_Recive, frm_AN_Send) keep the same letters as the new
-- ones (incoming letters have no other screen; events, lists and the event pop-up read the
-- C_Andicator_* names), so their tables are views over those registers, columns in the order of
-- the older forms' positional INSERTs.
CREATE VIEW [AN_Recive] AS SELECT [Code_C_Andicator_Recive] AS [Code_ANR], [SN_RC] AS [SN_ANR], [Date_RC] AS [Date_ANR],
    [Foriat_RC] AS [Foriat_ANR], [Security_RC] AS [Security_ANR], [Code_Contacts] AS [Code_CRM], [Date_RC_S] AS [Date_ANR_S],
    [Code_SL_Noe_Send] AS [Code_AN_Noe_Send], [Code_RC_Dabir] AS [Code_Dabir], [Atf_RC] AS [Atf], [Peyro_RC] AS [Peyro],
    [Code_C_Proje], [Code_User_RC] AS [Code_User_D], [Code_SL_Mozo] AS [Code_AN_Mozo], [Matn_RC] AS [Matn_ANR],
    [KeyMatn_RC] AS [KeyMatn], [Code_SL_Mohal] AS [Code_AN_Mohal], [Code_User], [Status] AS [BGN], [BGM] AS [BGE],
    [Date_Update] AS [Date_Edit], [Date_Y] FROM [C_Andicator_Recive]
GO
CREATE VIEW [AN_Send] AS SELECT [Code_C_Andicator_Send] AS [Code_ANS], [Code_SC_Dabir] AS [Code_Dabir], [Date_SC] AS [Date_ANS],
    [Foriat_SC] AS [Foriat_ANS], [Security_SC] AS [Security_ANS], [Code_User_SC] AS [Code_User_D], [Code_C_Proje],
    [Atf_SC] AS [Atf], [Code_Contacts] AS [Code_CRM], [Code_SL_Noe_Send] AS [Code_AN_Noe_Send], [Peyro_SC] AS [Peyro],
    [Code_User_SC2] AS [Code_User_E], [Code_SL_Mozo] AS [Code_AN_Mozo], [KeyMatn_SC] AS [KeyMatn], [Code_User],
    [Status] AS [BGN], [BGM] AS [BGE], [Date_Update] AS [Date_Edit], [Date_Y] FROM [C_Andicator_Send]
GO
CREATE VIEW [AN_Copy] AS SELECT [Code_C_Andicator_Copy] AS [ID_ANC], [Code_C_Andicator_Recive] AS [Code_ANR],
    [Code_C_Andicator_Send] AS [Code_ANS], [Code_Contacts] AS [Code_CRM], [Code_User], [Matn_C_Andicator_Copy] AS [Matn_ANC]
    FROM [C_Andicator_Copy]
GO
CREATE VIEW [AN_Docs] AS SELECT [Code_C_Andicator_Docs] AS [ID_AND], [Code_C_Andicator_Send] AS [Code_ANS], [Date_Edit],
    [KeyExport], [G_ID_Docs] AS [G_ID], [Data_Docs] AS [Data] FROM [Tbl_C_Andicator_Docs]
GO

-- Older notes, referrals, appointments, meetings, support.
CREATE TABLE [R_Note] (
    [Code_Note] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_User] INT NULL,
    [Date_Note] NVARCHAR(10) NULL,
    [Time_Note] DATETIME NULL,
    [Security_Note] TINYINT NULL,
    [Fori_Note] TINYINT NULL,
    [Matn_Note] NVARCHAR(MAX) NULL,
    [Code_User_Note] INT NULL,
    [Date_Note_S] NVARCHAR(10) NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Is_Read] BIT NOT NULL DEFAULT 0,
    [BGS] TINYINT NOT NULL DEFAULT 1
)
GO
CREATE TABLE [R_Erja] (
    [Code_Erja] INT NOT NULL PRIMARY KEY,
    [Code_IT] INT NULL,
    [Code_User] INT NULL,
    [Code_C_Mozo] INT NULL,
    [Security_Erja] TINYINT NULL,
    [Fori_Erja] TINYINT NULL,
    [Matn_Erja] NVARCHAR(MAX) NULL,
    [Date_Erja] NVARCHAR(10) NULL,
    [Code_User_S] INT NULL,
    [Is_Read] BIT NOT NULL DEFAULT 0,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [BGS] TINYINT NOT NULL DEFAULT 1
)
GO
CREATE TABLE [R_Gharar] (
    [Code_Gharar] INT NOT NULL PRIMARY KEY,
    [Code_IT] INT NULL,
    [Code_User] INT NULL,
    [Date_Gharar] NVARCHAR(10) NULL,
    [Time_Gharar] DATETIME NULL,
    [Security_Gharar] TINYINT NULL,
    [Fori_Gharar] TINYINT NULL,
    [Matn_Gharar] NVARCHAR(MAX) NULL,
    [Makan_Gharar] TINYINT NULL,
    [ADD_Gharar] NVARCHAR(250) NULL,
    [Code_CRM] INT NULL,
    [Code_C_Proje] INT NULL,
    [Code_User_S] INT NULL,
    [Date_Gharar_S] NVARCHAR(10) NULL,
    [Is_Read] BIT NOT NULL DEFAULT 0,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [BGS] TINYINT NOT NULL DEFAULT 1
)
GO
CREATE TABLE [R_Jalase] (
    [Code_Jalase] INT NOT NULL PRIMARY KEY,
    [Code_IT] INT NULL,
    [Code_User] INT NULL,
    [Date_Jalase] NVARCHAR(10) NULL,
    [Time_Jalase] DATETIME NULL,
    [Security_Jalase] TINYINT NULL,
    [Fori_Jalase] TINYINT NULL,
    [Matn_Jalase] NVARCHAR(MAX) NULL,
    [Makan_Jalase] TINYINT NULL,
    [ADD_Jalase] NVARCHAR(250) NULL,
    [BGM_Jalase] TINYINT NOT NULL DEFAULT 0,
    [Name_Jalase] NVARCHAR(100) NULL,
    [Code_C_Proje] INT NULL,
    [Date_Jalase_S] NVARCHAR(10) NULL,
    [Code_User_S] INT NULL,
    [Is_Read] BIT NOT NULL DEFAULT 0,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [BGS] TINYINT NOT NULL DEFAULT 1
)
GO
CREATE TABLE [R_Jalase_U] (
    [Code_Jalase_U] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_Jalase] INT NOT NULL,
    [Code_User] INT NULL,
    [Z_Jalase_U] TINYINT NULL,
    [Matn_Jalase_U] NVARCHAR(500) NULL,
    [Is_Read] BIT NOT NULL DEFAULT 0,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    CONSTRAINT [FK_R_Jalase_U_R_Jalase] FOREIGN KEY ([Code_Jalase]) REFERENCES [R_Jalase] ([Code_Jalase]) ON DELETE CASCADE
)
GO
CREATE TABLE [R_Jalase_C] (
    [Code_Jalase_C] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_Jalase] INT NOT NULL,
    [Code_CRM] INT NULL,
    [Z_Jalase_C] TINYINT NULL,
    [Matn_Jalase_C] NVARCHAR(500) NULL,
    [Is_Read] BIT NOT NULL DEFAULT 0,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    CONSTRAINT [FK_R_Jalase_C_R_Jalase] FOREIGN KEY ([Code_Jalase]) REFERENCES [R_Jalase] ([Code_Jalase]) ON DELETE CASCADE
)
GO
CREATE TABLE [R_S_Jalase] (
    [Code_S_Jalase] INT NOT NULL PRIMARY KEY,
    [Code_Jalase] INT NULL,
    [Security_S_Jalase] TINYINT NULL,
    [Date_S_Jalase] NVARCHAR(10) NULL,
    [Matn_S_Jalase] NVARCHAR(MAX) NULL,
    [Time_S_Jalase] DATETIME NULL,
    [Code_User] INT NULL,
    [Is_Read] BIT NOT NULL DEFAULT 0,
    [BGN] TINYINT NOT NULL DEFAULT 1
)
GO
CREATE TABLE [R_S_Jalase_U] (
    [ID_SJU] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_S_Jalase] INT NOT NULL,
    [Code_User] INT NULL,
    [Fori_S_Jalase_U] TINYINT NULL,
    [Matn_S_Jalase_U] NVARCHAR(500) NULL,
    [Code_User_N] INT NULL,
    [Date_Jalase_U] NVARCHAR(10) NULL,
    [Matn_U2] NVARCHAR(500) NULL,
    [Is_Read] BIT NOT NULL DEFAULT 0,
    [BGN] TINYINT NOT NULL DEFAULT 1
)
GO
CREATE TABLE [R_S_Jalase_C] (
    [ID_SJC] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_S_Jalase] INT NOT NULL,
    [Code_CRM] INT NULL,
    [Fori_S_Jalase_C] TINYINT NULL,
    [Matn_S_Jalase_C] NVARCHAR(500) NULL,
    [Code_User_N] INT NULL,
    [Date_Jalase_U] NVARCHAR(10) NULL,
    [Matn_U2] NVARCHAR(500) NULL,
    [Is_Read] BIT NOT NULL DEFAULT 0,
    [BGN] TINYINT NOT NULL DEFAULT 1
)
GO
-- Events of the older forms (frm_Event_Show).
CREATE TABLE [E_Event] (
    [ID_Event] INT IDENTITY(1,1) PRIMARY KEY,
    [ID_Event_G] INT NULL,
    [Noe_Event] INT NULL,
    [Code_Event] INT NULL,
    [Code_Jalase] INT NULL,
    [Code_User] INT NULL,
    [Date_Event] DATETIME NULL,
    [Matn_Event] NVARCHAR(250) NULL,
    [Status_Event] TINYINT NOT NULL DEFAULT 1,
    [Date_Recive] DATETIME NULL,
    [SysRecive] NVARCHAR(50) NULL
)
GO
CREATE TABLE [S_Support] (
    [Code_SP] INT NOT NULL PRIMARY KEY,
    [Code_CRM] INT NULL,
    [Name_SP] NVARCHAR(50) NULL,
    [Tel_SP] NVARCHAR(15) NULL,
    [Mobile_SP] NVARCHAR(15) NULL,
    [Email_SP] NVARCHAR(50) NULL,
    [Security] TINYINT NULL,
    [Fori] TINYINT NULL,
    [Code_S_Vahed] INT NULL,
    [Code_User_SP] INT NULL,
    [Code_C_Proje] INT NULL,
    [Matn_SP] NVARCHAR(MAX) NULL,
    [Titr_SP] NVARCHAR(100) NULL,
    [Date_SP] NVARCHAR(10) NULL,
    [Time_SP] DATETIME NULL,
    [Code_User] INT NULL,
    [IS_Read] BIT NOT NULL DEFAULT 0,
    [BGN] TINYINT NOT NULL DEFAULT 1
)
GO
-- SMS texts for appointments and meetings: Values(1,0,'',0,'') = ID_CSS, IS_SMS_Gharar,
-- SMS_Gharar, IS_SMS_Jalase, SMS_Jalase.
CREATE TABLE [CRM_SMS_Setting] (
    [ID_CSS] INT NOT NULL PRIMARY KEY,
    [IS_SMS_Gharar] BIT NOT NULL DEFAULT 0,
    [SMS_Gharar] NVARCHAR(500) NULL,
    [IS_SMS_Jalase] BIT NOT NULL DEFAULT 0,
    [SMS_Jalase] NVARCHAR(500) NULL
)
GO
-- Default copy recipients (comma-separated user codes) per letter kind.
CREATE TABLE [CRM_Formula] (
    [ID] INT NOT NULL PRIMARY KEY,
    [Formula] NVARCHAR(500) NULL
)
GO

-- Older service invoices (frm_KH_*, mdls_Khadamat).
CREATE TABLE [KH_Sandogh] ([Code_SN] INT NOT NULL PRIMARY KEY, [Name_SN] NVARCHAR(50) NOT NULL, [BGN] TINYINT NOT NULL DEFAULT 1)
GO
CREATE TABLE [KH_Setting] (
    [Dore] SMALLINT NOT NULL PRIMARY KEY,
    [Noe_Barcode] TINYINT NULL,
    [Darsad_Mal] MONEY NOT NULL DEFAULT 0,
    [Darsad_Avarez] MONEY NOT NULL DEFAULT 0,
    [User_BGN] TINYINT NULL,
    [Noe_Price] TINYINT NULL,
    [Date_Update] DATETIME NULL
)
GO
CREATE TABLE [KH_Vahed] ([Code_KH_Vahed] INT NOT NULL PRIMARY KEY, [Name_KH_Vahed] NVARCHAR(50) NOT NULL)
GO
CREATE TABLE [KH_T_DTL] (
    [Code_KHS] INT NOT NULL PRIMARY KEY,
    [Name_KHS] NVARCHAR(50) NOT NULL,
    [Code_KH_Vahed] INT NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Price_DTL] MONEY NOT NULL DEFAULT 0
)
GO
CREATE TABLE [KH_T_Hazine] ([Code_AHZ] INT NOT NULL PRIMARY KEY, [Name_AHZ] NVARCHAR(50) NOT NULL, [BGN] TINYINT NOT NULL DEFAULT 1)
GO
CREATE TABLE [KH_T_Vizitor] (
    [Code_AV] INT NOT NULL PRIMARY KEY,
    [Name_AV] NVARCHAR(50) NOT NULL,
    [Code_User] INT NULL,
    [Code_CRM] INT NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1
)
GO
CREATE TABLE [KH_Khadamat] (
    [Code_KH] INT NOT NULL PRIMARY KEY,
    [Date_KH] NVARCHAR(10) NULL,
    [Date_KP] NVARCHAR(10) NULL,
    [SN_KH] NVARCHAR(12) NULL,
    [Code_CRM] INT NULL,
    [Code_C_Proje] INT NULL,
    [Sharh_KH] NVARCHAR(200) NULL,
    [Name_KH] NVARCHAR(50) NULL,
    [Tavasot] NVARCHAR(50) NULL,
    [Tel] NVARCHAR(15) NULL,
    [Takhfif_KH] MONEY NOT NULL DEFAULT 0,
    [Price_Kol] MONEY NOT NULL DEFAULT 0,
    [Code_User] INT NULL,
    [IS_MAL] BIT NOT NULL DEFAULT 0,
    [Price_Mal] MONEY NOT NULL DEFAULT 0,
    [Price_Avarez] MONEY NOT NULL DEFAULT 0,
    [Dore] SMALLINT NULL,
    [Level_U] TINYINT NOT NULL DEFAULT 1,
    [Date_Update] DATETIME NULL
)
GO
CREATE TABLE [KH_Khadamat_DTL] (
    [ID_KH] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_KH] INT NULL,
    [Code_KHS] INT NULL,
    [Sharh] NVARCHAR(200) NULL,
    [Num_KH] DECIMAL(18,3) NOT NULL DEFAULT 0,
    [Price] MONEY NOT NULL DEFAULT 0,
    [Takhfif] MONEY NOT NULL DEFAULT 0,
    [SN_KHS] NVARCHAR(50) NULL,
    [SN2_KHS] NVARCHAR(50) NULL
)
GO
CREATE TABLE [KH_Hazine] (
    [ID_FHZ] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_KH] INT NULL,
    [Code_AHZ] INT NULL,
    [Name_FHZ] NVARCHAR(100) NULL,
    [Ravesh] TINYINT NULL,
    [Darsad] REAL NULL,
    [Noe] TINYINT NULL,
    [Price_H] MONEY NOT NULL DEFAULT 0
)
GO
CREATE TABLE [KH_Vizit] (
    [ID_FAV] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_KH] INT NULL,
    [Code_AV] INT NULL,
    [Ravesh] TINYINT NULL,
    [Darsad] REAL NULL,
    [Noe] TINYINT NULL,
    [Vaset] BIT NULL,
    [chap] BIT NULL
)
GO
-- Amval-era leftovers still read by Mdls.vb / Mdls_Amval.vb (SMS name lookups).
CREATE TABLE [T_Contact] (
    [Code_TC] INT NOT NULL PRIMARY KEY,
    [Name_CRM] NVARCHAR(50) NULL,
    [Fame_CRM] NVARCHAR(50) NULL,
    [Mobile] NVARCHAR(15) NULL,
    [Email] NVARCHAR(50) NULL
)
GO
CREATE TABLE [T_Amval] (
    [Code_CU] INT NOT NULL PRIMARY KEY,
    [Onvan] NVARCHAR(50) NULL,
    [Name_CU] NVARCHAR(50) NULL,
    [Fame_CU] NVARCHAR(50) NULL,
    [Mobile] NVARCHAR(15) NULL
)
GO
-- Tree views of groups used by Mdls_Report.Get_Groh_List / Get_Groh_List_Kala.
CREATE TABLE [K_Groh] (
    [Code_K_Groh] INT NOT NULL PRIMARY KEY,
    [Name_K_Groh] NVARCHAR(50) NOT NULL,
    [Code_K_GH] INT NULL,
    [NG] NVARCHAR(50) NULL
)
GO
CREATE VIEW [V_T_Groh] AS SELECT [Code_K_Groh] AS [Code_A_T_Groh], [Name_K_Groh] AS [Name_A_T_Groh], [Code_K_GH] AS [Code_A_GH], [NG] FROM [K_Groh]
GO

-- ------------------------------------------------------------------ views
-- Birthdays and SMS lists (Mdls_SMS: Noe_CRM = record type, 100 = contacts; Right(Date_Tavalod,5)).
CREATE VIEW [V_Tel] AS
SELECT [Code_Contacts] AS [Code_CRM], N'' AS [Noe_Onvan], [Onvan],
       ISNULL([Name_Contacts], N'') + N' ' + ISNULL([Fame_Contacts], N'') AS [Name_CRM],
       [Mobile], 100 AS [Noe_CRM], [Status] AS [BGN], [Date_Tavalod]
FROM [C_Contacts]
GO
-- Debits per contact and date (PR_Chart_Bar sums BED by Date_S).
CREATE VIEW [V_Hesab] AS
SELECT [Code_Contacts], [Price_Kol] AS [BED], [Date_F_Faktor] AS [Date_S] FROM [F_Faktor] WHERE [Code_Contacts] IS NOT NULL
UNION ALL
SELECT [Code_Contacts], [Price_Kol], [Date_K_Khadamat] FROM [K_Khadamat] WHERE [Code_Contacts] IS NOT NULL
GO
-- Columns of the user tables (Mdls_Report.Get_Custume_Report looks for ECO_ columns; the
-- description holds "id,,caption").
CREATE VIEW [V_Table_Column] AS
SELECT [TABLE_NAME] AS [cTable], [COLUMN_NAME] AS [cColumn], NULL AS [cDescription],
       [DATA_TYPE] AS [user_type_id], [CHARACTER_MAXIMUM_LENGTH] AS [max_length], [IS_NULLABLE] AS [is_nullable]
FROM INFORMATION_SCHEMA.COLUMNS
GO

-- ------------------------------------------------------------------ scalar functions
CREATE FUNCTION [Get_Child] (@ID_SC INT) RETURNS NVARCHAR(100) AS
BEGIN
    DECLARE @Name NVARCHAR(100)
    SELECT @Name = [Name_SC] FROM [SUB_Child] WHERE [ID_SC] = @ID_SC
    RETURN @Name
END
GO
CREATE FUNCTION [Get_Name_User] (@Code_User INT) RETURNS NVARCHAR(50) AS
BEGIN
    DECLARE @Name NVARCHAR(50)
    SELECT @Name = [Name_User] FROM [User_Setting] WHERE [Code_User] = @Code_User
    RETURN @Name
END
GO
CREATE FUNCTION [Get_Name_CRM] (@Code_CRM INT) RETURNS NVARCHAR(101) AS
BEGIN
    DECLARE @Name NVARCHAR(101)
    SELECT @Name = ISNULL([Name_CRM], N'') + N' ' + ISNULL([Fame_CRM], N'') FROM [C_Contact] WHERE [Code_CRM] = @Code_CRM
    RETURN @Name
END
GO
-- A contact's totals (CRM.Z_MVC Cls_Contacts: Price_Kol, Price_Bedehi, Last_Faktor): what it was invoiced
-- (V_Hesab), that less what it paid (as PR_VOIP_Name), and its last invoice date.
CREATE FUNCTION [Get_Price_Kol] (@Code_Contacts INT) RETURNS MONEY AS
BEGIN
    RETURN ISNULL((SELECT SUM([BED]) FROM [V_Hesab] WHERE [Code_Contacts] = @Code_Contacts), 0)
END
GO
CREATE FUNCTION [Get_Price_Bedehi] (@Code_Contacts INT) RETURNS MONEY AS
BEGIN
    RETURN ISNULL((SELECT SUM([Price_Kol]) FROM [F_Faktor] WHERE [Code_Contacts] = @Code_Contacts), 0)
         - ISNULL((SELECT SUM([Price_F_Naghd]) FROM [F_Naghd] WHERE [Code_Contacts] = @Code_Contacts), 0)
END
GO
CREATE FUNCTION [Get_Last_Faktor] (@Code_Contacts INT) RETURNS NVARCHAR(10) AS
BEGIN
    RETURN (SELECT MAX([Date_S]) FROM [V_Hesab] WHERE [Code_Contacts] = @Code_Contacts)
END
GO
-- Name of the contact with this mobile (Frm_E_Event_Show wraps it in isnull).
CREATE FUNCTION [Get_Name_SMS] (@Mobile NVARCHAR(15)) RETURNS NVARCHAR(101) AS
BEGIN
    DECLARE @Name NVARCHAR(101)
    SELECT TOP 1 @Name = ISNULL([Name_Contacts], N'') + N' ' + ISNULL([Fame_Contacts], N'') FROM [C_Contacts] WHERE [Mobile] = @Mobile ORDER BY [Code_Contacts]
    RETURN @Name
END
GO
-- Urgency title; the forms' urgency combo holds these items in this order.
CREATE FUNCTION [Get_Foriat] (@Fori INT) RETURNS NVARCHAR(20) AS
BEGIN
    RETURN CASE @Fori WHEN 0 THEN N'عادي' WHEN 1 THEN N'مهم' WHEN 2 THEN N'فوري' WHEN 3 THEN N'بسيار فوري' ELSE N'' END
END
GO
-- Title of a logged operation (frm_Prv). The numbers are Poblic.User.ZS_User_Log values.
CREATE FUNCTION [Get_User_OP] (@Noe_SU INT) RETURNS NVARCHAR(50) AS
BEGIN
    RETURN LTRIM(STR(@Noe_SU))
END
GO
-- 'HH:mm' of a time (frm_Event_Show).
CREATE FUNCTION [Get_Time_S] (@Time DATETIME) RETURNS NVARCHAR(5) AS
BEGIN
    RETURN CONVERT(NVARCHAR(5), @Time, 108)
END
GO
-- Next registry number of an outgoing letter: the year and a four-digit sequence, digits only
-- (Frm_C_Andicator_Send's box takes digits). The forms pass date, project, security, contact and
-- signer, as Get_Dabir_Recive takes them.
CREATE FUNCTION [Get_Dabir_Send] (@Date NVARCHAR(10), @Code_C_Proje INT, @Security INT, @Code_Contacts INT, @Code_User INT) RETURNS NVARCHAR(10) AS
BEGIN
    DECLARE @N INT
    SELECT @N = COUNT(*) + 1 FROM [C_Andicator_Send] WHERE LEFT([Date_SC], 4) = LEFT(@Date, 4)
    RETURN LEFT(@Date, 4) + RIGHT(N'000' + LTRIM(STR(@N)), 4)
END
GO
-- Next registry number of an incoming letter (Frm_AN_Recive passes date, project, security,
-- contact, user).
CREATE FUNCTION [Get_Dabir_Recive] (@Date NVARCHAR(10), @Code_C_Proje INT, @Security INT, @Code_CRM INT, @Code_User INT) RETURNS NVARCHAR(10) AS
BEGIN
    DECLARE @N INT
    SELECT @N = COUNT(*) + 1 FROM [AN_Recive] WHERE LEFT([Date_ANR_S], 4) = LEFT(@Date, 4)
    RETURN LEFT(@Date, 4) + N'/' + LTRIM(STR(@N))
END
GO
-- Amount of an invoice charge (frm_KH_T_List), by the method of frm_KH_Hazine's list: 0 = a fixed
-- amount, 1 = percent of the items, otherwise percent of the total.
CREATE FUNCTION [VH_Jame] (@Ravesh INT, @Darsad REAL, @Price_Kol MONEY, @Price_Aghlam MONEY) RETURNS MONEY AS
BEGIN
    RETURN CASE @Ravesh WHEN 0 THEN @Darsad WHEN 1 THEN @Price_Aghlam * @Darsad / 100 ELSE @Price_Kol * @Darsad / 100 END
END
GO
-- Path texts the tree boxes show (Z_Groh.Get_Funtcion "Get_G_Groh(@)", "Get_G_Vahed(@)",
-- "Get_ADD(@,'',0,0)"): the names from the root down to the node, joined by '/'.
CREATE FUNCTION [Get_G_Groh] (@Code INT) RETURNS NVARCHAR(500) AS
BEGIN
    DECLARE @Path NVARCHAR(500), @Name NVARCHAR(50), @Parent INT, @Depth INT
    SET @Path = N''
    SET @Depth = 0
    WHILE @Code IS NOT NULL AND @Code <> 0 AND @Depth < 50
    BEGIN
        SET @Name = NULL
        SET @Parent = NULL
        SELECT @Name = [Name_G_Groh], @Parent = [Code_GH] FROM [G_Groh] WHERE [Code_G_Groh] = @Code
        IF @Name IS NULL BREAK
        SET @Path = CASE WHEN @Path = N'' THEN @Name ELSE @Name + N'/' + @Path END
        SET @Code = @Parent
        SET @Depth = @Depth + 1
    END
    RETURN @Path
END
GO
CREATE FUNCTION [Get_G_Vahed] (@Code INT) RETURNS NVARCHAR(500) AS
BEGIN
    DECLARE @Path NVARCHAR(500), @Name NVARCHAR(50), @Parent INT, @Depth INT
    SET @Path = N''
    SET @Depth = 0
    WHILE @Code IS NOT NULL AND @Code <> 0 AND @Depth < 50
    BEGIN
        SET @Name = NULL
        SET @Parent = NULL
        SELECT @Name = [Name_G_Vahed], @Parent = [Code_GH] FROM [G_Vahed] WHERE [Code_G_Vahed] = @Code
        IF @Name IS NULL BREAK
        SET @Path = CASE WHEN @Path = N'' THEN @Name ELSE @Name + N'/' + @Path END
        SET @Code = @Parent
        SET @Depth = @Depth + 1
    END
    RETURN @Path
END
GO
-- The callers pass ('', 0, 0) after the node code; the path is prefixed with @Text.
CREATE FUNCTION [Get_ADD] (@Code INT, @Text NVARCHAR(250), @Noe1 INT, @Noe2 INT) RETURNS NVARCHAR(500) AS
BEGIN
    DECLARE @Path NVARCHAR(500), @Name NVARCHAR(100), @Parent INT, @Depth INT
    SET @Path = N''
    SET @Depth = 0
    WHILE @Code IS NOT NULL AND @Code <> 0 AND @Depth < 50
    BEGIN
        SET @Name = NULL
        SET @Parent = NULL
        SELECT @Name = [Name_ST_ADD], @Parent = [Code_ST_GH] FROM [ST_ADD] WHERE [Code_ST_ADD] = @Code
        IF @Name IS NULL BREAK
        SET @Path = CASE WHEN @Path = N'' THEN @Name ELSE @Name + N'/' + @Path END
        SET @Code = @Parent
        SET @Depth = @Depth + 1
    END
    RETURN ISNULL(@Text, N'') + @Path
END
GO
-- Amount in Persian words (the body the 1396/02/10 upgrade loads from frm_ST_Load.resx is lost).
CREATE FUNCTION [DigitToPersianWord] (@Number BIGINT) RETURNS NVARCHAR(1000) AS
BEGIN
    DECLARE @Result NVARCHAR(1000), @Text NVARCHAR(200), @Part INT, @Scale INT, @H INT, @T INT, @O INT, @Neg INT
    IF @Number IS NULL RETURN N''
    IF @Number = 0 RETURN N'صفر'
    SET @Neg = 0
    IF @Number < 0
    BEGIN
        SET @Neg = 1
        SET @Number = -@Number
    END
    SET @Result = N''
    SET @Scale = 0
    WHILE @Number > 0
    BEGIN
        SET @Part = @Number % 1000
        SET @Number = @Number / 1000
        IF @Part > 0
        BEGIN
            SET @H = @Part / 100
            SET @T = (@Part % 100) / 10
            SET @O = @Part % 10
            SET @Text = CASE @H WHEN 1 THEN N'صد' WHEN 2 THEN N'دویست' WHEN 3 THEN N'سیصد' WHEN 4 THEN N'چهارصد' WHEN 5 THEN N'پانصد'
                                WHEN 6 THEN N'ششصد' WHEN 7 THEN N'هفتصد' WHEN 8 THEN N'هشتصد' WHEN 9 THEN N'نهصد' ELSE N'' END
            IF @T = 1
                SET @Text = @Text + CASE WHEN @Text <> N'' THEN N' و ' ELSE N'' END
                          + CASE @O WHEN 0 THEN N'ده' WHEN 1 THEN N'یازده' WHEN 2 THEN N'دوازده' WHEN 3 THEN N'سیزده' WHEN 4 THEN N'چهارده'
                                    WHEN 5 THEN N'پانزده' WHEN 6 THEN N'شانزده' WHEN 7 THEN N'هفده' WHEN 8 THEN N'هجده' ELSE N'نوزده' END
            IF @T > 1
                SET @Text = @Text + CASE WHEN @Text <> N'' THEN N' و ' ELSE N'' END
                          + CASE @T WHEN 2 THEN N'بیست' WHEN 3 THEN N'سی' WHEN 4 THEN N'چهل' WHEN 5 THEN N'پنجاه' WHEN 6 THEN N'شصت'
                                    WHEN 7 THEN N'هفتاد' WHEN 8 THEN N'هشتاد' ELSE N'نود' END
            IF @T <> 1 AND @O > 0
                SET @Text = @Text + CASE WHEN @Text <> N'' THEN N' و ' ELSE N'' END
                          + CASE @O WHEN 1 THEN N'یک' WHEN 2 THEN N'دو' WHEN 3 THEN N'سه' WHEN 4 THEN N'چهار' WHEN 5 THEN N'پنج'
                                    WHEN 6 THEN N'شش' WHEN 7 THEN N'هفت' WHEN 8 THEN N'هشت' ELSE N'نه' END
            IF @Scale > 0
                SET @Text = @Text + N' ' + CASE @Scale WHEN 1 THEN N'هزار' WHEN 2 THEN N'میلیون' WHEN 3 THEN N'میلیارد' ELSE N'هزار میلیارد' END
            SET @Result = CASE WHEN @Result = N'' THEN @Text ELSE @Text + N' و ' + @Result END
        END
        SET @Scale = @Scale + 1
    END
    IF @Neg = 1 SET @Result = N'منفی ' + @Result
    RETURN @Result
END
GO
-- Names the record classes use for the same words (CRM.Z_MVC Cls_F_Faktor, Cls_K_Khadamat).
CREATE FUNCTION [Fun_Convert_Number_To_Alphabet] (@Number BIGINT) RETURNS NVARCHAR(1000) AS
BEGIN
    RETURN [dbo].[DigitToPersianWord](@Number)
END
GO
CREATE FUNCTION [Fn_Horof] (@Number BIGINT) RETURNS NVARCHAR(1000) AS
BEGIN
    RETURN [dbo].[DigitToPersianWord](@Number)
END
GO
-- Amount in words followed by its unit (mdls_Khadamat: Get_AH_Harf(Round(Price_Kol,0),'ریال')).
CREATE FUNCTION [Get_AH_Harf] (@Number BIGINT, @Vahed NVARCHAR(20)) RETURNS NVARCHAR(1000) AS
BEGIN
    RETURN [dbo].[DigitToPersianWord](@Number) + N' ' + @Vahed
END
GO
-- Invoice total after its lines are merged (CRM.Z_MVC Cls_F_Faktor_DTL.Merg_SQL).
CREATE FUNCTION [CalePriceEndF] (@Code_F_Faktor INT) RETURNS MONEY AS
BEGIN
    DECLARE @Price MONEY
    SELECT @Price = SUM(([Price_Kala] - [Takhfif_Kala]) * [Zarib_Kala] * [Num_Kala]) FROM [F_Faktor_DTL] WHERE [Code_F_Faktor] = @Code_F_Faktor
    RETURN ISNULL(@Price, 0)
END
GO
-- Price of a good by the contact's price list 1..3 (frm_F_Faktor_DTL: @Code_F_Kala,@Noe,@Date_;
-- the body the 1397/01/10 upgrade loads from frm_ST_Load.resx is lost).
CREATE FUNCTION [Get_A_Price] (@Code_F_Kala BIGINT, @Noe_Price INT, @Date NVARCHAR(10)) RETURNS MONEY AS
BEGIN
    DECLARE @Price MONEY
    SELECT @Price = CASE @Noe_Price WHEN 2 THEN [Price_F_Kala_2] WHEN 3 THEN [Price_F_Kala_3] ELSE [Price_F_Kala_1] END
    FROM [F_Kala] WHERE [Code_F_Kala] = @Code_F_Kala
    RETURN ISNULL(@Price, 0)
END
GO
-- As the 1397/02/22 upgrade creates it.
CREATE FUNCTION [dbo].[Get_A_Price_DTL](@Code_F_Faktor_DTL BigInt) RETURNS bigInt AS BEGIN  Declare @Price bigint Select @Price  = (Select dbo.Get_A_Price(Code_F_Kala,Noe_Price,Date_F_Faktor) From F_Faktor F Inner Join C_Contacts C On F.Code_Contacts = C.Code_Contacts Where F.Code_F_Faktor =  F_Faktor_DTL.Code_F_Faktor) From F_Faktor_DTL Where Code_F_Faktor_DTL = @Code_F_Faktor_DTL Return @Price END
GO
-- As the 1396/07/20 and 1397/01/11 upgrades create them: stock comes from the accounting
-- databases RENBEBEX_Maly_1_96 / _97, which are outside this product.
CREATE FUNCTION [dbo].[Get_A_Mojody](@Code_K Int,@Code_AN Int,@Code_F int,@Date_F varchar(10),@Code_Dore int) RETURNS real AS BEGIN  declare @MJ Real if @Code_Dore = 96 begin Select @MJ =RENBEBEX_Maly_1_96.dbo.A_Mojody(@Code_K ,@Code_AN ,@Code_F ,@Date_F) end Set @MJ = isnull(@MJ,0) Return @MJ END
GO
CREATE FUNCTION [dbo].[Get_A_Mojody_List](@Code_K Int,@Code_AN Int) RETURNS Varchar(1000) AS BEGIN declare @MJ bigint  Select @MJ =RENBEBEX_Maly_1_97.dbo.A_Mojody(@Code_K ,0,0 ,'9999/12/29') Declare @Result Varchar(1000) Set @Result = 'موجودی حسابداری: ' + ltrim(isnull(@MJ,0)) Return @Result END
GO
-- Stored picture of a record (Mdls_Amval.Mdl_Pic_Load).
CREATE FUNCTION [FN_Pic_Load] (@Table_Name NVARCHAR(50), @Code_Data INT) RETURNS VARBINARY(MAX) AS
BEGIN
    DECLARE @Pic VARBINARY(MAX)
    SELECT @Pic = [Pic] FROM [S_Pic] WHERE [Table_Name] = @Table_Name AND [Code_Data] = @Code_Data
    RETURN @Pic
END
GO
-- Contact found by code, or else by mobile: code, title, name (Mdls_SMS.Find_SMS_Name reads
-- col0, col1, col2; frm_Prv reads NameSms). An inline table-valued function.
CREATE FUNCTION [FindSmsNumber] (@Code_SMS BIGINT, @Mobile NVARCHAR(15)) RETURNS TABLE AS
RETURN (SELECT TOP 1 [Code_Contacts] AS [Code_SMS], [Onvan], ISNULL([Name_Contacts], N'') + N' ' + ISNULL([Fame_Contacts], N'') AS [NameSms]
        FROM [C_Contacts] WHERE [Code_Contacts] = @Code_SMS OR (@Code_SMS = 0 AND [Mobile] = @Mobile))
GO

-- ------------------------------------------------------------------ procedures
-- Drops a temporary view, procedure or table by name (Mdls_SMS, frm_RPT_S, Mdls_Update).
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
CREATE PROCEDURE [PR_Pic_Save] @Table_Name NVARCHAR(50), @Old_Data INT, @Code_Data INT, @Pic VARBINARY(MAX) AS
BEGIN
    DELETE FROM [S_Pic] WHERE [Table_Name] = @Table_Name AND ([Code_Data] = @Old_Data OR [Code_Data] = @Code_Data)
    INSERT INTO [S_Pic] ([Table_Name], [Code_Data], [Pic]) VALUES (@Table_Name, @Code_Data, @Pic)
END
GO
CREATE PROCEDURE [PR_Pic_Delete] @Table_Name NVARCHAR(50), @Old_Data INT AS
BEGIN
    DELETE FROM [S_Pic] WHERE [Table_Name] = @Table_Name AND [Code_Data] = @Old_Data
END
GO
-- Caller card for a phone number (Mdls_Voip.Find_Voip_Name reads every column with CStr, so
-- none may be NULL except Pic_My).
CREATE PROCEDURE [PR_VOIP_Name] @Tel VARCHAR(15) AS
BEGIN
    SELECT TOP 1 C.[Code_Contacts] AS [Code_CRM], C.[Stars], ISNULL(C.[Date_Tavalod], N'') AS [Date_Tavalod],
           ISNULL(C.[Onvan], N'') AS [Onvan], ISNULL(C.[Name_Contacts], N'') + N' ' + ISNULL(C.[Fame_Contacts], N'') AS [Name_Contact],
           100 AS [Noe_CRM], ISNULL(C.[Name_Company], N'') AS [Name_Company],
           ISNULL((SELECT SUM(F.[Price_Kol]) FROM [F_Faktor] F WHERE F.[Code_Contacts] = C.[Code_Contacts]), 0)
             - ISNULL((SELECT SUM(N.[Price_F_Naghd]) FROM [F_Naghd] N WHERE N.[Code_Contacts] = C.[Code_Contacts]), 0) AS [Price_Bedehi],
           C.[Pic_Contacts] AS [Pic_My], N'' AS [Name_Soft], N'Black' AS [Color]
    FROM [C_Contacts] C
    WHERE C.[Mobile] = @Tel OR C.[Tel1] = @Tel OR C.[Tel2] = @Tel
    ORDER BY C.[Code_Contacts]
END
GO
-- As the 1396/01/20 upgrade creates it.
CREATE proc [dbo].[PR_Cardex_Khadamat] (@Code_Contacts int) as Select K.Code_K_Kala as [کد کالا],Name_K_Kala as [نام کالا],dbo.Get_Child(K.Code_SL_Vahed) as [واحد شمارش],cast(count(F.Code_K_Khadamat) as money) as [تعداد فاکتور],cast(Sum(Num_Kala) as money) as [جمع خرید],cast(Sum(Num_Kala * Price_Kala) as money) as [جمع مبلغ]From K_Khadamat F Inner Join K_Khadamat_DTL  FF On F.Code_K_Khadamat = FF.Code_K_Khadamat Inner Join K_Kala K On FF.Code_K_Kala = K.Code_K_Kala Where Code_Contacts = @Code_Contacts Group By K.Code_K_Kala,Name_K_Kala,Code_SL_Vahed Order By Sum(Num_Kala) Desc 
GO
-- The same for sales invoices (Frm_C_Contacts_Cardex formats تعداد فاکتور and جمع خرید).
CREATE PROCEDURE [PR_Cardex_Kala] @Code_Contacts INT AS
BEGIN
    SELECT FF.[Code_F_Kala] AS [کد کالا], MAX(FF.[Name_F_Kala]) AS [نام کالا], MAX(FF.[Vahed_Kala]) AS [واحد شمارش],
           CAST(COUNT(F.[Code_F_Faktor]) AS MONEY) AS [تعداد فاکتور], CAST(SUM(FF.[Num_Kala]) AS MONEY) AS [جمع خرید],
           CAST(SUM(FF.[Num_Kala] * FF.[Price_Kala]) AS MONEY) AS [جمع مبلغ]
    FROM [F_Faktor] F INNER JOIN [F_Faktor_DTL] FF ON F.[Code_F_Faktor] = FF.[Code_F_Faktor]
    WHERE F.[Code_Contacts] = @Code_Contacts
    GROUP BY FF.[Code_F_Kala]
    ORDER BY SUM(FF.[Num_Kala]) DESC
END
GO
-- Account of a contact: invoices as debit, receipts as credit (the cardex sums بستانکار).
CREATE PROCEDURE [PR_Cardex_Hesab] @Code_Contacts INT AS
BEGIN
    SELECT [Date_F_Faktor] AS [تاریخ], N'فاکتور ' + LTRIM(STR([Code_F_Faktor])) AS [شرح], [Price_Kol] AS [بدهکار], CAST(0 AS MONEY) AS [بستانکار]
    FROM [F_Faktor] WHERE [Code_Contacts] = @Code_Contacts
    UNION ALL
    SELECT [Date_K_Khadamat], N'فاکتور خدمات ' + LTRIM(STR([Code_K_Khadamat])), [Price_Kol], CAST(0 AS MONEY)
    FROM [K_Khadamat] WHERE [Code_Contacts] = @Code_Contacts
    UNION ALL
    SELECT [Date_F_Naghd], N'دریافت ' + LTRIM(STR([Code_F_Naghd])), CAST(0 AS MONEY), [Price_F_Naghd]
    FROM [F_Naghd] WHERE [Code_Contacts] = @Code_Contacts
    ORDER BY 1
END
GO
-- As the 1396/09/20 upgrade creates it (C1 = value, C2 = argument).
CREATE Proc [dbo].[PR_Chart_Bar] (@Code_Contacts int) as Select SUM(BED) as C1,Date_S as C2 From V_Hesab Where Code_Contacts = @Code_Contacts Group By Date_S Order By Date_S
GO
-- Purchases of a contact per good, and per seller, in the same C1/C2 shape.
CREATE PROCEDURE [PR_Chart_1] @Code_Contacts INT AS
BEGIN
    SELECT SUM((FF.[Price_Kala] - FF.[Takhfif_Kala]) * FF.[Zarib_Kala] * FF.[Num_Kala]) AS [C1], MAX(FF.[Name_F_Kala]) AS [C2]
    FROM [F_Faktor] F INNER JOIN [F_Faktor_DTL] FF ON F.[Code_F_Faktor] = FF.[Code_F_Faktor]
    WHERE F.[Code_Contacts] = @Code_Contacts
    GROUP BY FF.[Code_F_Kala]
END
GO
CREATE PROCEDURE [PR_Chart_2] @Code_Contacts INT AS
BEGIN
    SELECT SUM((FF.[Price_Kala] - FF.[Takhfif_Kala]) * FF.[Zarib_Kala] * FF.[Num_Kala]) AS [C1], ISNULL([dbo].[Get_Child](FF.[Code_SL_Foroshande]), N'') AS [C2]
    FROM [F_Faktor] F INNER JOIN [F_Faktor_DTL] FF ON F.[Code_F_Faktor] = FF.[Code_F_Faktor]
    WHERE F.[Code_Contacts] = @Code_Contacts
    GROUP BY FF.[Code_SL_Foroshande]
END
GO
-- Stars of each contact, from 0 to 5: one per sales or service invoice (F_Refresh_OLTP at start).
CREATE PROCEDURE [PR_Save_Stars] AS
BEGIN
    UPDATE [C_Contacts] SET [Stars] =
        CASE WHEN (SELECT COUNT(*) FROM [F_Faktor] F WHERE F.[Code_Contacts] = [C_Contacts].[Code_Contacts])
                + (SELECT COUNT(*) FROM [K_Khadamat] K WHERE K.[Code_Contacts] = [C_Contacts].[Code_Contacts]) > 5 THEN 5
             ELSE (SELECT COUNT(*) FROM [F_Faktor] F WHERE F.[Code_Contacts] = [C_Contacts].[Code_Contacts])
                + (SELECT COUNT(*) FROM [K_Khadamat] K WHERE K.[Code_Contacts] = [C_Contacts].[Code_Contacts]) END
END
GO
-- F_Refresh_OLTP at start. Its body (frm_ST_Load.resx) is lost; it copied the accounting
-- database's lists (RENBEBEX_Maly_*) into the TM_F_* tables, and that database is outside this
-- product, so there is nothing to copy.
CREATE PROCEDURE [PR_First_OLTP] AS
BEGIN
    RETURN
END
GO
-- Accounting preview and posting (frm_ACC_Sanad): the previews list the rows of the date range not
-- yet sent (BGM = 3 invoices, BGM < 10 receipts); after each posting step the form marks its rows
-- BGM = 10.
CREATE PROCEDURE [PR_ACC_V_Faktor] @Date_1 CHAR(10), @Date_2 CHAR(10) AS
BEGIN
    SELECT [Code_F_Faktor], [Date_F_Faktor], [Code_Contacts], [Price_Kol], [Takhfif_F_Faktor], [Price_Mal]
    FROM [F_Faktor] WHERE [Date_F_Faktor] BETWEEN @Date_1 AND @Date_2 AND [BGM] = 3
END
GO
CREATE PROCEDURE [PR_ACC_V_Naghd] @Date_1 CHAR(10), @Date_2 CHAR(10) AS
BEGIN
    SELECT [Code_F_Naghd], [Date_F_Naghd], [Code_Contacts], [Price_F_Naghd], [CH_IS]
    FROM [F_Naghd] WHERE [Date_F_Naghd] BETWEEN @Date_1 AND @Date_2 AND [BGM] < 10
END
GO
CREATE PROCEDURE [PR_ACC_Sarfasl] AS
BEGIN
    SELECT [ID_SC], [Name_SC] FROM [SUB_Child] WHERE [Noe_SC] = 156
END
GO
-- The posting steps. The accounting program is outside this product (stand-in:
-- stubs/Accounting/Accounting.sql); its database is the current period's F_Dore.Name_F_DB (the last
-- period, which Z_Dore proposes). Each step writes the lines of its group into #ACC and
-- PR_ACC_Sanad posts them there as one voucher (HS_Sanad, lines HS_Sanad_Dtl: account Code_H,
-- the contact in Code_PR), numbered after the last, dated @Name_Dore (the form sends today's
-- date). A step with no rows posts nothing. Accounts: 1101 cash box, 1102 bank, 1103 cheques
-- received, 1301 receivables, 2201 VAT, 4101 sales.
CREATE PROCEDURE [PR_ACC_Sanad] AS
BEGIN
    DECLARE @DB NVARCHAR(128)
    IF (SELECT COUNT(*) FROM [#ACC]) = 0 RETURN
    SELECT TOP 1 @DB = [Name_F_DB] FROM [F_Dore] ORDER BY [Code_F_Dore] DESC
    EXEC (N'INSERT INTO [' + @DB + N'].[dbo].[HS_Sanad] ([Code_S], [Date_S], [Sharh_S], [Code_User]) SELECT (SELECT COALESCE(MAX([Code_S]), 0) + 1 FROM [' + @DB + N'].[dbo].[HS_Sanad]), MAX([Date_S]), MAX([Sharh_S]), 0 FROM [#ACC]')
    EXEC (N'INSERT INTO [' + @DB + N'].[dbo].[HS_Sanad_Dtl] ([Code_S], [Code_H], [Code_SF], [Sharh], [Bed], [Bes], [Code_PR], [Code_Hz]) SELECT (SELECT MAX([Code_S]) FROM [' + @DB + N'].[dbo].[HS_Sanad]), [Code_H], N'''', [Sharh], [Bed], [Bes], [Code_PR], 0 FROM [#ACC]')
END
GO
-- Sales invoices: the contact owes the total; sales and VAT are credited.
CREATE PROCEDURE [PR_ACC_Faktor] @Name_Dore CHAR(10), @Date_1 CHAR(10), @Date_2 CHAR(10) AS
BEGIN
    CREATE TABLE [#ACC] ([Date_S] NVARCHAR(10), [Sharh_S] NVARCHAR(250), [Code_H] NVARCHAR(30), [Sharh] NVARCHAR(250), [Bed] BIGINT, [Bes] BIGINT, [Code_PR] NVARCHAR(30))
    INSERT INTO [#ACC] SELECT @Name_Dore, N'فاکتورهای فروش ' + @Date_1 + N' تا ' + @Date_2, N'1301', N'فاکتور ' + CAST([Code_F_Faktor] AS NVARCHAR(12)) + N' ' + ISNULL([Name_F_Faktor], N''), [Price_Kol], 0, CAST([Code_Contacts] AS NVARCHAR(12))
    FROM [F_Faktor] WHERE [Date_F_Faktor] BETWEEN @Date_1 AND @Date_2 AND [BGM] = 3
    INSERT INTO [#ACC] SELECT @Name_Dore, N'فاکتورهای فروش ' + @Date_1 + N' تا ' + @Date_2, N'4101', N'فروش فاکتور ' + CAST([Code_F_Faktor] AS NVARCHAR(12)), 0, [Price_Kol] - [Price_Mal], N''
    FROM [F_Faktor] WHERE [Date_F_Faktor] BETWEEN @Date_1 AND @Date_2 AND [BGM] = 3
    INSERT INTO [#ACC] SELECT @Name_Dore, N'فاکتورهای فروش ' + @Date_1 + N' تا ' + @Date_2, N'2201', N'مالیات فاکتور ' + CAST([Code_F_Faktor] AS NVARCHAR(12)), 0, [Price_Mal], N''
    FROM [F_Faktor] WHERE [Date_F_Faktor] BETWEEN @Date_1 AND @Date_2 AND [BGM] = 3 AND [Price_Mal] <> 0
    EXEC [PR_ACC_Sanad]
    DROP TABLE [#ACC]
END
GO
-- Receipts of the kinds CH_IS_1..CH_IS_2: the cash box, cheques received or the bank (@Code_H) is
-- debited, the contact credited.
CREATE PROCEDURE [PR_ACC_Daryaft] @Name_Dore CHAR(10), @Date_1 CHAR(10), @Date_2 CHAR(10), @CH_IS_1 TINYINT, @CH_IS_2 TINYINT, @Code_H NVARCHAR(30), @Sharh_S NVARCHAR(100) AS
BEGIN
    CREATE TABLE [#ACC] ([Date_S] NVARCHAR(10), [Sharh_S] NVARCHAR(250), [Code_H] NVARCHAR(30), [Sharh] NVARCHAR(250), [Bed] BIGINT, [Bes] BIGINT, [Code_PR] NVARCHAR(30))
    INSERT INTO [#ACC] SELECT @Name_Dore, @Sharh_S + N' ' + @Date_1 + N' تا ' + @Date_2, @Code_H, N'دریافت ' + CAST([Code_F_Naghd] AS NVARCHAR(12)) + N' ' + ISNULL([Tavasot], N''), [Price_F_Naghd], 0, N''
    FROM [F_Naghd] WHERE [Date_F_Naghd] BETWEEN @Date_1 AND @Date_2 AND [BGM] < 10 AND [CH_IS] BETWEEN @CH_IS_1 AND @CH_IS_2
    INSERT INTO [#ACC] SELECT @Name_Dore, @Sharh_S + N' ' + @Date_1 + N' تا ' + @Date_2, N'1301', N'دریافت ' + CAST([Code_F_Naghd] AS NVARCHAR(12)) + N' ' + ISNULL([Tavasot], N''), 0, [Price_F_Naghd], CAST([Code_Contacts] AS NVARCHAR(12))
    FROM [F_Naghd] WHERE [Date_F_Naghd] BETWEEN @Date_1 AND @Date_2 AND [BGM] < 10 AND [CH_IS] BETWEEN @CH_IS_1 AND @CH_IS_2
    EXEC [PR_ACC_Sanad]
    DROP TABLE [#ACC]
END
GO
CREATE PROCEDURE [PR_ACC_Naghd] @Name_Dore CHAR(10), @Date_1 CHAR(10), @Date_2 CHAR(10) AS
BEGIN
    EXEC [PR_ACC_Daryaft] @Name_Dore, @Date_1, @Date_2, 0, 0, N'1101', N'دریافتهای نقدی'
END
GO
CREATE PROCEDURE [PR_ACC_Check] @Name_Dore CHAR(10), @Date_1 CHAR(10), @Date_2 CHAR(10) AS
BEGIN
    EXEC [PR_ACC_Daryaft] @Name_Dore, @Date_1, @Date_2, 1, 1, N'1103', N'چکهای دریافتی'
END
GO
CREATE PROCEDURE [PR_ACC_Variz] @Name_Dore CHAR(10), @Date_1 CHAR(10), @Date_2 CHAR(10) AS
BEGIN
    EXEC [PR_ACC_Daryaft] @Name_Dore, @Date_1, @Date_2, 2, 4, N'1102', N'واریزها و کارتها'
END
GO
-- The event row of the sign-off just saved (Cls_Paraf.Event_SQL: INSERT INTO Tbl_C_Event (...) EXEC):
-- user, event kind, key, not urgent, open, the sign-off's date, now, its text. Its arguments are the
-- column names, the table name and the key name.
CREATE PROCEDURE [Update_C_Paraf] @Col_User NVARCHAR(128), @Noe_Event INT, @Col_Code NVARCHAR(128), @Col_Matn NVARCHAR(128), @Table NVARCHAR(128), @Name_PK NVARCHAR(128) AS
BEGIN
    DECLARE @SQL NVARCHAR(MAX)
    SET @SQL = N'SELECT ' + @Col_User + N', ' + CAST(@Noe_Event AS NVARCHAR(10)) + N', ' + @Col_Code + N', 0, 1, Date_' + @Table + N', CURRENT_TIMESTAMP, ' + @Col_Matn + N' FROM ' + @Table + N' WHERE ' + @Name_PK + N' = (SELECT MAX(' + @Name_PK + N') FROM ' + @Table + N')'
    EXEC sp_executesql @SQL
END
GO

-- ------------------------------------------------------------------ seed rows
-- Settings row. UPD11/UPV12 are Mdl_EncryptStr(value, Update_Enc = "&*#$SDG") (Mdls_Update.vb):
-- UPD11 = the last upgrade step this schema already contains, so no upgrade block runs;
-- UPV12 = "0", so the first start stamps the program's version.
INSERT INTO [S_Setting] ([Code_Set], [Titr_Report], [Company_Desc], [Company_ADD], [Date_Set], [Back_Dir], [Back_Auto], [Back_Client], [Back_Enc], [Back_Pass], [UPD11], [UPV12], [Company_Logo], [Code_F_Dore], [Voip_hostname], [Voip_username], [Voip_port], [Voip_password], [Voip_City], [Voip_Code])
VALUES (1, N'', N'', N'', GETDATE(), N'', 0, 0, 0, N'', N'<<ENC:1397/05/21|&*#$SDG>>', N'<<ENC:0|&*#$SDG>>', NULL, 1405, N'127.0.0.1', N'', 5038, N'', N'', N'')
GO
INSERT INTO [F_Dore] ([Code_F_Dore], [Name_F_Dore], [Name_F_DB], [Darad_Maliat]) VALUES (1405, N'سال مالی 1405', N'RENBEBEX_Maly_1_1405', 0)
GO
INSERT INTO [S_Shobe] ([Code_Shobe], [Name_Shobe]) VALUES (1, N'دفتر مرکزی')
GO
INSERT INTO [G_Vahed] ([Code_G_Vahed], [Name_G_Vahed], [Code_GH], [NG]) VALUES (1, N'مدیریت', NULL, N'1')
GO
-- First user: code 1, password 1234. frm_S_User stores Pass = a GUID and ID_S =
-- HASHBYTES('SHA1', Pass + password); the rights En_C1..En_C5, PLW and LVU are
-- Mdl_EncryptStr(text, MdlsLock.Encript_Level & Pass & Code_User). The texts below tick every
-- right MDL_Short_Load registers (what frm_S_User(.., IS_First_Setup:=True) saves) and level 1.
INSERT INTO [User_Setting] ([Code_User], [Name_User], [Code_G_Vahed], [Internal], [Email_User], [Mobile_User], [Pass], [ID_S],
    [En_C1], [En_C2], [En_C3], [En_C4], [En_C5], [PLW], [LVU], [Level_U], [Status], [BGN], [Code_User_Save], [Code_Shobe], [Save_Setting])
VALUES (1, N'مدیر سیستم', 1, 0, N'', N'', '3F2504E0-4F89-41D3-9A0C-0305E82C3301', HASHBYTES('SHA1', '3F2504E0-4F89-41D3-9A0C-0305E82C3301' + '1234'),
    N'<<ENC:10 11 12 15 16 17 18 20 21 22 23 50 51 52 53 54 55 56 60 61 62 63 68 69 70 71 72 80 81 200 201 202 203 204 205 |Encript_Level+3F2504E0-4F89-41D3-9A0C-0305E82C3301+1>>',
    N'<<ENC:401 402 403 404 420 421 422 423 424 425 |Encript_Level+3F2504E0-4F89-41D3-9A0C-0305E82C3301+1>>',
    N'<<ENC:450 451 452 453 454 455 456 457 458 459 460 462 463 466 467 468 474 475 477 |Encript_Level+3F2504E0-4F89-41D3-9A0C-0305E82C3301+1>>',
    N'<<ENC:480 481 482 483 484 485 486 487 488 489 490 492 493 494 495 |Encript_Level+3F2504E0-4F89-41D3-9A0C-0305E82C3301+1>>',
    N'<<ENC:|Encript_Level+3F2504E0-4F89-41D3-9A0C-0305E82C3301+1>>',
    N'<<ENC:501 502 503 504 505 506 507 508 509 510 511 513 520 521 522 523 |Encript_Level+3F2504E0-4F89-41D3-9A0C-0305E82C3301+1>>',
    N'<<ENC:1|Encript_Level+3F2504E0-4F89-41D3-9A0C-0305E82C3301+1>>',
    1, 1, 1, 1, 1, N'')
GO

-- =====================================================================================
-- Attachment databases: E_Atachment (Mdls.vb Atach_Save/Load_SQL, frm_MSH; MdiMainForm opens
-- it at load) and Atachment (older forms, Mdls_RCRM).
-- =====================================================================================
CREATE DATABASE [E_Atachment]
GO
USE [E_Atachment]
GO
CREATE TABLE [E_Atach] (
    [ID_Atach] INT IDENTITY(1,1) PRIMARY KEY,
    [ID_Soft] INT NOT NULL,
    [Table_Name] NVARCHAR(50) NOT NULL,
    [ID_Data] BIGINT NOT NULL,
    [FileName] NVARCHAR(250) NULL,
    [Data] VARBINARY(MAX) NULL,
    [NoeFile] INT NULL,
    [ISK] NVARCHAR(250) NULL,
    [DateFile] DATETIME NULL
)
GO
CREATE DATABASE [Atachment]
GO
USE [Atachment]
GO
CREATE TABLE [E_Atach] (
    [ID_Atach] INT IDENTITY(1,1) PRIMARY KEY,
    [ID_Soft] INT NOT NULL,
    [Table_Name] NVARCHAR(50) NOT NULL,
    [ID_Data] BIGINT NOT NULL,
    [FileName] NVARCHAR(250) NULL,
    [Data] VARBINARY(MAX) NULL,
    [NoeFile] INT NULL,
    [ISK] NVARCHAR(250) NULL,
    [DateFile] DATETIME NULL
)
GO
