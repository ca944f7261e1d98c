-- =====================================================================================
-- Fixed-assets database (Amval), in plain T-SQL.
-- The Amval code never names its database: subMain opens the one named by the fifth field of
-- DB.DB (RALVELIN.Data Databank.Dir_Server). It is called RALVELIN_Amval here, after the CRM's
-- "RALVELIN_CRM"; DB.DB must carry the same name.
-- Tables, views and functions are in the state Mdls_Update.Mdl_Setting_Update_Master leaves
-- them after its last step (1399/05/10); the base tables it never creates follow the forms' SQL.
-- Bodies that lived only in frm_ST_Load.resx (Get_Vaziat, Get_Estehlak, Get_Price_END,
-- Get_Price_Z, Check_Amval, V_Jamdar, V_Ghardesh, AT_Groh, AT_Makan) are written from their callers.
-- Encrypted seed values are Poblic.Mdl_EncryptStr(plain, key) with the keys of Amval's MdlsLock
-- (Encript_Pass, Encript_Level) and Mdls_Update (Update_Enc).
-- =====================================================================================
CREATE DATABASE [RALVELIN_Amval]
GO
USE [RALVELIN_Amval]
GO

-- ------------------------------------------------------------------ settings and users
-- Column order follows the positional insert in Mdls_Update.vb
-- (1,'','','',GETDATE(),'',0,0,0,0,'',0,'','',null); [Back_Noe] is the twelfth value, which
-- no code reads by name. The later columns are the upgrade's additions.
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
    [Dore] SMALLINT NOT NULL DEFAULT 1392,
    [xServer] NVARCHAR(200) NOT NULL DEFAULT '',
    [xCompany] INT NOT NULL DEFAULT 0,
    [AT_Filde_1] NVARCHAR(50) NOT NULL DEFAULT N'فیلد 1',
    [AT_Filde_2] NVARCHAR(50) NOT NULL DEFAULT N'فیلد 2',
    [AT_Filde_3] NVARCHAR(50) NOT NULL DEFAULT N'فیلد 3',
    [AT_Filde_4] NVARCHAR(50) NOT NULL DEFAULT N'فیلد 4',
    [Tahvil_Filde_1] NVARCHAR(50) NOT NULL DEFAULT N'فیلد 1',
    [Tahvil_Filde_2] NVARCHAR(50) NOT NULL DEFAULT N'فیلد 2',
    [Entehal_Filde_1] NVARCHAR(50) NOT NULL DEFAULT N'فیلد 1',
    [Entehal_Filde_2] NVARCHAR(50) NOT NULL DEFAULT N'فیلد 2',
    [UIS5] NVARCHAR(100) NULL,
    [UIS6] NVARCHAR(100) NULL,
    [Type_Pelak_Tahvil] TINYINT NOT NULL DEFAULT 0
)
GO
-- Users (frm_ST_User; MdlUser.Mdl_UserCheck: ID_S = Mdl_EncryptStr(password, Encript_Pass),
-- EN_H/EN_M/PLW/LVU = Mdl_EncryptStr(text, Encript_Level); the upgrade adds BGN).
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
-- As the 1393/04/03 upgrade creates it.
CREATE TABLE [User_ShortCut] (
    [ID_USH] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_User] INT NOT NULL,
    [USH_Name] NVARCHAR(50) NOT NULL,
    [cWidth] INT NOT NULL,
    [cHeight] INT NOT NULL,
    [cTop] INT NOT NULL,
    [cLeft] INT NOT NULL,
    [cColor] INT NOT NULL,
    [HotKey] NVARCHAR(2) NOT NULL,
    [Caption] NVARCHAR(50) NOT NULL,
    [Operation] NVARCHAR(50) NOT NULL,
    [Pic] VARBINARY(MAX) NULL
)
GO
-- User operations log (Amval_User_Log / Poblic.User_Log).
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
-- Calendar of occasions and holidays (frm_MSH list, Z_Taghvim): Date_STG is 'mm/dd'.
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

-- ------------------------------------------------------------------ definitions
-- Pick lists: units (Noe_SC 100), statuses (101), cost centres (102); ID_SC = Noe_SC then Code_SC.
CREATE TABLE [SUB_Child] (
    [ID_SC] INT NOT NULL PRIMARY KEY,
    [Code_SC] SMALLINT NOT NULL,
    [Noe_SC] TINYINT NOT NULL,
    [Name_SC] NVARCHAR(50) NOT NULL,
    [xID] INT NULL
)
GO
CREATE TABLE [AT_Vaziat] (
    [Code_AT_Vaziat] SMALLINT NOT NULL PRIMARY KEY,
    [Name_AT_Vaziat] NVARCHAR(50) NOT NULL UNIQUE
)
GO
-- Asset groups tree (Get_AT_Groh walks Code_C_GH; Get_Pelak uses Code_AT_Groh-1 as a digit).
CREATE TABLE [AT_Groh] (
    [Code_AT_Groh] INT NOT NULL PRIMARY KEY,
    [Name_AT_Groh] NVARCHAR(150) NOT NULL,
    [Code_C_GH] INT NOT NULL DEFAULT 0
)
GO
-- Physical places tree (forms filter with LEFT(NG, n)).
CREATE TABLE [AT_Makan] (
    [Code_AT_Makan] INT NOT NULL PRIMARY KEY,
    [Name_AT_Makan] NVARCHAR(150) NOT NULL,
    [Code_C_GH] INT NOT NULL DEFAULT 0,
    [NG] NVARCHAR(50) NULL
)
GO
CREATE TABLE [AT_Ravesh] (
    [Code_Ravesh] INT NOT NULL PRIMARY KEY,
    [Name_Ravesh] NVARCHAR(50) NOT NULL,
    [Noe_Ravesh] TINYINT NOT NULL,
    [Vahed_Ravesh] INT NOT NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE()
)
GO
-- Positional insert in frm_T_Hesab; ACC_D/ACC_H/ACC_Z added by the upgrade.
CREATE TABLE [AT_Hesab] (
    [Code_Hesab] INT NOT NULL PRIMARY KEY,
    [Name_Hesab] NVARCHAR(100) NOT NULL,
    [ACC_M] NVARCHAR(30) NOT NULL DEFAULT '',
    [ACC_E] NVARCHAR(30) NOT NULL DEFAULT '',
    [ACC_A] NVARCHAR(30) NOT NULL DEFAULT '',
    [ACC_T] NVARCHAR(30) NOT NULL DEFAULT '',
    [ACC_F] NVARCHAR(30) NOT NULL DEFAULT '',
    [Code_User] INT NOT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [ACC_D] NVARCHAR(30) NOT NULL DEFAULT '',
    [ACC_H] NVARCHAR(30) NOT NULL DEFAULT '',
    [ACC_Z] NVARCHAR(30) NOT NULL DEFAULT ''
)
GO
-- Goods (frm_T_Kala column list; Matn_Kala added by the upgrade).
CREATE TABLE [AT_Kala] (
    [Code_Kala] INT NOT NULL PRIMARY KEY,
    [Name_Kala] NVARCHAR(100) NOT NULL,
    [Name_Latin] NVARCHAR(100) NULL,
    [Code_AT_Vahed] INT NOT NULL,
    [Code_AT_Groh] INT NOT NULL,
    [Code_Ravesh] INT NOT NULL,
    [Code_User] INT NOT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Matn_Kala] NVARCHAR(100) NOT NULL DEFAULT ''
)
GO
-- Warehouses, branches and sellers as the 1392/11/21 and 1392/12/11 upgrades create them
-- (positional inserts in frm_T_Anbar / frm_T_Shobe / frm_T_Forosh; names are unique).
CREATE TABLE [AT_Anbar] (
    [Code_Anbar] SMALLINT NOT NULL PRIMARY KEY,
    [Name_Anbar] NVARCHAR(50) NOT NULL UNIQUE,
    [ACC_M] NVARCHAR(30) NOT NULL,
    [ACC_E] NVARCHAR(30) NOT NULL,
    [ACC_A] NVARCHAR(30) NOT NULL,
    [ACC_T] NVARCHAR(30) NOT NULL,
    [ACC_F] NVARCHAR(30) NOT NULL,
    [Code_User] INT NOT NULL,
    [Date_Update] DATETIME NOT NULL,
    [BGN] TINYINT NOT NULL
)
GO
CREATE TABLE [AT_Shobe] (
    [Code_Shobe] SMALLINT NOT NULL PRIMARY KEY,
    [Name_Shobe] NVARCHAR(50) NOT NULL UNIQUE,
    [ACC_M] NVARCHAR(30) NOT NULL,
    [ACC_E] NVARCHAR(30) NOT NULL,
    [ACC_A] NVARCHAR(30) NOT NULL,
    [ACC_T] NVARCHAR(30) NOT NULL,
    [ACC_F] NVARCHAR(30) NOT NULL,
    [Code_User] INT NOT NULL,
    [Date_Update] DATETIME NOT NULL,
    [BGN] TINYINT NOT NULL
)
GO
CREATE TABLE [AT_Forosh] (
    [Code_Forosh] SMALLINT NOT NULL PRIMARY KEY,
    [Name_Forosh] NVARCHAR(50) NOT NULL UNIQUE,
    [ACC_M] NVARCHAR(30) NOT NULL,
    [Code_User] INT NOT NULL,
    [Date_Update] DATETIME NOT NULL,
    [BGN] TINYINT NOT NULL
)
GO
-- Custodians (Code_Shobe, Code_ACC, Code_User added by the upgrade; frm_MSH archives with BGN).
CREATE TABLE [AT_Personel] (
    [Code_Personel] SMALLINT NOT NULL PRIMARY KEY,
    [Name_Personel] NVARCHAR(100) NOT NULL,
    [Date_Start] NVARCHAR(10) NULL,
    [Date_End] NVARCHAR(10) NULL,
    [Code_Personeli] NVARCHAR(20) NULL,
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_Shobe] SMALLINT NOT NULL,
    [Code_ACC] NVARCHAR(25) NULL,
    [Code_User] INT NOT NULL
)
GO
-- Fiscal periods (1392/12/20 upgrade).
CREATE TABLE [AT_Dore] (
    [Code_Dore] SMALLINT NOT NULL PRIMARY KEY,
    [Darsad_Mal] DECIMAL(10,4) NOT NULL,
    [Darsad_Avarez] DECIMAL(10,4) NOT NULL,
    [ACC_Mal] NVARCHAR(30) NOT NULL,
    [ACC_Avarez] NVARCHAR(30) NOT NULL,
    [ACC_Takhfif] NVARCHAR(30) NOT NULL,
    [BGN] TINYINT NOT NULL,
    [Date_Update] DATETIME NOT NULL
)
GO

-- ------------------------------------------------------------------ assets
-- Column order = the positional insert in frm_T_Amval.S_Data (30 values), which is also the order
-- the upgrade leaves (Country renamed Price_ES; Date_K, Code_Anbar, Code_Forosh dropped).
CREATE TABLE [AT_Amval] (
    [Code_Amval] INT NOT NULL PRIMARY KEY,
    [Code_Kala] INT NOT NULL,
    [Name_Amval] NVARCHAR(100) NOT NULL,
    [Code_Hesab] INT NOT NULL,
    [Pelak] NVARCHAR(20) NOT NULL,
    [Date_B] NVARCHAR(10) NULL,
    [Matn_Amval] NVARCHAR(200) NULL,
    [Pic] VARBINARY(MAX) NULL,
    [Date_G] NVARCHAR(10) NULL,
    [Tel] NVARCHAR(50) NULL,
    [Price_ES] INT NOT NULL,
    [Company] NVARCHAR(50) NULL,
    [Serial] NVARCHAR(50) NULL,
    [Model] NVARCHAR(50) NULL,
    [Noe] NVARCHAR(50) NULL,
    [Price_Amval] BIGINT NOT NULL DEFAULT 0,
    [Filde1] NVARCHAR(50) NULL,
    [Filde2] NVARCHAR(50) NULL,
    [Filde3] NVARCHAR(50) NULL,
    [Filde4] NVARCHAR(50) NULL,
    [Code_User] INT NOT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Omr_Amval] TINYINT NULL,
    [Code_AT_Vaziat] SMALLINT NOT NULL,
    [Price_End] BIGINT NOT NULL DEFAULT 0,
    [Price_First] BIGINT NOT NULL DEFAULT 0,
    [Level_U] TINYINT NOT NULL,
    [Dore_ES] SMALLINT NULL,
    [Omr_Mah] TINYINT NOT NULL DEFAULT 0
)
GO
-- Parts of an asset (rows go with the asset: the 1391/10/21 key cascades).
CREATE TABLE [AT_Amval_Dtl] (
    [ID_AJ] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_Amval] INT NOT NULL,
    [Sharh_AJ] NVARCHAR(100) NULL,
    [Num_AJ] INT NULL,
    [Code_AT_Vahed] INT NOT NULL,
    [Date_AJ] NVARCHAR(10) NULL,
    [Mant_AJ] NVARCHAR(100) NULL,
    CONSTRAINT [FK_AT_Amval_Dtl_AT_Amval] FOREIGN KEY ([Code_Amval]) REFERENCES [AT_Amval] ([Code_Amval]) ON UPDATE CASCADE ON DELETE CASCADE
)
GO
-- Real estate (frm_T_Amlak): the same positional shape as AT_Amval.
CREATE TABLE [AT_Amlak] (
    [Code_Amlak] INT NOT NULL PRIMARY KEY,
    [Code_Kala] INT NOT NULL,
    [Name_Amlak] NVARCHAR(100) NOT NULL,
    [Code_Hesab] INT NOT NULL,
    [Pelak] NVARCHAR(20) NOT NULL,
    [Date_B] NVARCHAR(10) NULL,
    [Matn_Amlak] NVARCHAR(200) NULL,
    [Pic] VARBINARY(MAX) NULL,
    [Date_G] NVARCHAR(10) NULL,
    [Tel] NVARCHAR(50) NULL,
    [Price_ES] INT NOT NULL,
    [Company] NVARCHAR(50) NULL,
    [Serial] NVARCHAR(50) NULL,
    [Model] NVARCHAR(50) NULL,
    [Noe] NVARCHAR(50) NULL,
    [Price_Amlak] BIGINT NOT NULL DEFAULT 0,
    [Filde1] NVARCHAR(50) NULL,
    [Filde2] NVARCHAR(50) NULL,
    [Filde3] NVARCHAR(50) NULL,
    [Filde4] NVARCHAR(50) NULL,
    [Code_User] INT NOT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Omr_Amlak] TINYINT NULL,
    [Code_AT_Vaziat] SMALLINT NOT NULL,
    [Price_End] BIGINT NOT NULL DEFAULT 0,
    [Price_First] BIGINT NOT NULL DEFAULT 0,
    [Level_U] TINYINT NOT NULL,
    [Dore_ES] SMALLINT NULL,
    [Omr_Mah] TINYINT NOT NULL DEFAULT 0
)
GO
CREATE TABLE [AT_Amlak_Dtl] (
    [ID_AJ] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_Amlak] INT NOT NULL,
    [Sharh_AJ] NVARCHAR(100) NULL,
    [Num_AJ] INT NULL,
    [Code_AT_Vahed] INT NOT NULL,
    [Date_AJ] NVARCHAR(10) NULL,
    [Mant_AJ] NVARCHAR(100) NULL,
    CONSTRAINT [FK_AT_Amlak_Dtl_AT_Amlak] FOREIGN KEY ([Code_Amlak]) REFERENCES [AT_Amlak] ([Code_Amlak]) ON UPDATE CASCADE ON DELETE CASCADE
)
GO

-- ------------------------------------------------------------------ documents
-- Purchase invoices (1392/12/20 upgrade, + Code_S, Ghabz_F; ID_SYS int since 1396/02/30).
CREATE TABLE [AT_Faktor] (
    [Code_F] INT NOT NULL PRIMARY KEY,
    [Date_F] NVARCHAR(10) NOT NULL,
    [SN_F] NVARCHAR(12) NOT NULL,
    [Code_Forosh] SMALLINT NOT NULL,
    [Code_Anbar] SMALLINT NOT NULL,
    [Sharh_F] NVARCHAR(200) NOT NULL,
    [Takhfif_F] MONEY NOT NULL,
    [Price_Kol] BIGINT NOT NULL,
    [IS_Mal] BIT NOT NULL,
    [Price_Mal] MONEY NOT NULL,
    [Price_Avarez] MONEY NOT NULL,
    [Code_User] INT NOT NULL,
    [Level_U] TINYINT NOT NULL,
    [ID_SYS] INT NOT NULL,
    [BGN] TINYINT NOT NULL,
    [Date_Update] DATETIME NOT NULL,
    [Dore] SMALLINT NOT NULL,
    [Code_S] INT NULL,
    [Ghabz_F] NVARCHAR(10) NOT NULL DEFAULT ''
)
GO
CREATE TABLE [AT_Faktor_DTL] (
    [ID_FF] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_F] INT NOT NULL,
    [Code_Amval] INT NOT NULL,
    [Price] BIGINT NOT NULL,
    [Takhfif] MONEY NOT NULL,
    CONSTRAINT [FK_AT_Faktor_DTL_AT_Faktor] FOREIGN KEY ([Code_F]) REFERENCES [AT_Faktor] ([Code_F]) ON UPDATE CASCADE ON DELETE CASCADE
)
GO
-- Handover to a custodian (Code_Anbar is the renamed Code_AT_Vorodi; Code_S added 1393/02/01).
CREATE TABLE [A_Tahvil] (
    [Code_Tahvil] INT NOT NULL PRIMARY KEY,
    [Date_Tahvil] NVARCHAR(10) NOT NULL,
    [SN_Tahvil] NVARCHAR(12) NULL,
    [Code_AT_Hazine] INT NOT NULL,
    [Code_Anbar] SMALLINT NOT NULL,
    [Sharh_Tahvil] NVARCHAR(100) NULL,
    [Code_Personel] SMALLINT NOT NULL,
    [Code_AT_Makan] INT NOT NULL,
    [Matn_Tahvil] NVARCHAR(100) NULL,
    [Price_Kol] BIGINT NOT NULL DEFAULT 0,
    [Level_U] TINYINT NOT NULL,
    [Code_User] INT NOT NULL,
    [Date_Update] DATETIME NOT NULL DEFAULT GETDATE(),
    [BGN] TINYINT NOT NULL DEFAULT 1,
    [Code_S] INT NULL
)
GO
-- Lines go with their handover (deleting a handover from its list removes them).
CREATE TABLE [A_Tahvil_Dtl] (
    [ID_TH] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_Tahvil] INT NOT NULL,
    [Code_Amval] INT NOT NULL,
    [Price] BIGINT NOT NULL DEFAULT 0,
    [SN1] NVARCHAR(15) NULL,
    [SN2] NVARCHAR(50) NULL,
    CONSTRAINT [FK_A_Tahvil_Dtl_A_Tahvil] FOREIGN KEY ([Code_Tahvil]) REFERENCES [A_Tahvil] ([Code_Tahvil]) ON UPDATE CASCADE ON DELETE CASCADE
)
GO
-- Transfers (1391/08/20, Code_AT_Hazine int since 1392/11/21, + Code_S, Code_Anbar_V/_S, custodians nullable).
CREATE TABLE [A_Enteghal] (
    [Code_Enteghal] INT NOT NULL PRIMARY KEY,
    [Date_Enteghal] NVARCHAR(10) NOT NULL,
    [SN_Enteghal] INT NOT NULL,
    [Code_AT_Hazine] INT NOT NULL,
    [Code_Personel_V] SMALLINT NULL,
    [Sharh_Enteghal] NVARCHAR(100) NOT NULL,
    [Code_Personel] SMALLINT NULL,
    [Code_AT_Makan] INT NOT NULL,
    [Matn_Enteghal] NVARCHAR(100) NOT NULL,
    [Level_U] TINYINT NOT NULL,
    [Code_User] INT NOT NULL,
    [Date_Update] DATETIME NOT NULL,
    [BGN] TINYINT NOT NULL,
    [Code_S] INT NULL,
    [Code_Anbar_V] SMALLINT NULL,
    [Code_Anbar_S] SMALLINT NULL
)
GO
-- Transfer lines (1391/08/20, + Pelak_N; Code_Amval, which every form writes and reads, is here too).
CREATE TABLE [A_Enteghal_Dtl] (
    [ID_THE] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_Enteghal] INT NOT NULL,
    [GID_TH] INT NULL,
    [GID_THE] INT NULL,
    [SN1] NVARCHAR(15) NOT NULL DEFAULT '',
    [SN2] NVARCHAR(50) NOT NULL DEFAULT '',
    [Pelak_N] NVARCHAR(15) NOT NULL DEFAULT '',
    [Code_Amval] INT NOT NULL,
    CONSTRAINT [FK_A_Enteghal_Dtl_A_Enteghal] FOREIGN KEY ([Code_Enteghal]) REFERENCES [A_Enteghal] ([Code_Enteghal]) ON UPDATE CASCADE ON DELETE CASCADE
)
GO
-- Repairs, value changes, sales and write-offs (1393/08/10, 1393/08/20, 1394/03/22).
CREATE TABLE [A_Tamir] (
    [Code_Tamir] INT NOT NULL PRIMARY KEY,
    [Date_Tamir] NVARCHAR(10) NOT NULL,
    [SN_Tamir] INT NOT NULL,
    [Code_Amval] INT NOT NULL,
    [Noe_Tamir] BIT NOT NULL,
    [Price_Tamir] INT NOT NULL,
    [Matn_Tamir] NVARCHAR(100) NOT NULL,
    [Level_U] TINYINT NOT NULL,
    [Code_User] INT NOT NULL,
    [Date_Update] DATETIME NOT NULL,
    [BGN] TINYINT NOT NULL,
    [Code_S] INT NULL
)
GO
CREATE TABLE [A_Afzayesh] (
    [Code_Afzayesh] INT NOT NULL PRIMARY KEY,
    [Date_Afzayesh] NVARCHAR(10) NOT NULL,
    [SN_Afzayesh] INT NOT NULL,
    [Code_Amval] INT NOT NULL,
    [Noe_Afzayesh] TINYINT NOT NULL,
    [Price_Afzayesh] INT NOT NULL,
    [Matn_Afzayesh] NVARCHAR(100) NOT NULL,
    [Level_U] TINYINT NOT NULL,
    [Code_User] INT NOT NULL,
    [Date_Update] DATETIME NOT NULL,
    [BGN] TINYINT NOT NULL,
    [Code_S] INT NULL
)
GO
CREATE TABLE [A_Forosh] (
    [Code_Forosh] INT NOT NULL PRIMARY KEY,
    [Date_Forosh] NVARCHAR(10) NOT NULL,
    [SN_Forosh] INT NOT NULL,
    [Code_Amval] INT NOT NULL,
    [Code_T_Forosh] SMALLINT NOT NULL,
    [Price_Forosh] INT NOT NULL,
    [Matn_Forosh] NVARCHAR(100) NOT NULL,
    [Level_U] TINYINT NOT NULL,
    [Code_User] INT NOT NULL,
    [Date_Update] DATETIME NOT NULL,
    [BGN] TINYINT NOT NULL,
    [Code_S] INT NULL
)
GO
CREATE TABLE [A_Zayeat] (
    [Code_Zayeat] INT NOT NULL PRIMARY KEY,
    [Date_Zayeat] NVARCHAR(10) NOT NULL,
    [SN_Zayeat] INT NOT NULL,
    [Code_Amval] INT NOT NULL,
    [Code_Anbar] SMALLINT NOT NULL,
    [Price_Zayeat] INT NOT NULL,
    [Matn_Zayeat] NVARCHAR(100) NOT NULL,
    [Level_U] TINYINT NOT NULL,
    [Code_User] INT NOT NULL,
    [Date_Update] DATETIME NOT NULL,
    [BGN] TINYINT NOT NULL,
    [Code_S] INT NULL
)
GO
-- Depreciation entries (1393/09/03; rows go with the transfer, handover or sale they belong to).
CREATE TABLE [A_Estehlak] (
    [Code_Estehlak] INT IDENTITY(1,1) PRIMARY KEY,
    [Date_Estehlak] NVARCHAR(10) NOT NULL,
    [Code_Dore] SMALLINT NOT NULL,
    [Code_Amval] INT NOT NULL,
    [Price_Estehlak] INT NOT NULL,
    [Code_User] INT NOT NULL,
    [Date_Update] DATETIME NOT NULL,
    [BGN] TINYINT NOT NULL,
    [Code_S] INT NULL,
    [Code_Enteghal] INT NULL,
    [Code_Tahvil] INT NULL,
    [Code_Forosh] INT NULL,
    CONSTRAINT [FK_A_Enteghal_A_Estehlak] FOREIGN KEY ([Code_Enteghal]) REFERENCES [A_Enteghal] ([Code_Enteghal]) ON DELETE CASCADE,
    CONSTRAINT [FK_A_Tahvil_A_Estehlak] FOREIGN KEY ([Code_Tahvil]) REFERENCES [A_Tahvil] ([Code_Tahvil]) ON DELETE CASCADE,
    CONSTRAINT [FK_A_Forosh_A_Estehlak] FOREIGN KEY ([Code_Forosh]) REFERENCES [A_Forosh] ([Code_Forosh]) ON DELETE CASCADE
)
GO

-- ------------------------------------------------------------------ views
-- As the 1394/06/15 upgrade leaves it: each asset's own plate and every plate a transfer gave it.
CREATE View [V_Pelak_All] as Select AT_Amval.Code_Amval,Code_AT_Groh,Pelak,Date_B From AT_Amval inner Join AT_Kala On AT_Amval.Code_Kala = AT_Kala.Code_Kala  union all  Select T.Code_Amval,Code_AT_Groh,T.Pelak_N,Date_Enteghal From A_Enteghal_Dtl T inner Join A_Enteghal E On T.Code_Enteghal = E.Code_Enteghal inner Join AT_Amval A On T.Code_Amval = A.Code_Amval inner Join AT_Kala On A.Code_Kala = AT_Kala.Code_Kala 
GO
-- As the 1394/04/01 upgrade creates it: the current custodian of each asset.
CREATE  View [dbo].[V_Jamdar_Z] as Select TOP 100 Percent 'تحویل' as Noe,T.Code_Tahvil as Code_A,Code_Amval,Code_Personel,Code_AT_Makan,Code_AT_Hazine,Date_Tahvil As Date_A from A_Tahvil_Dtl TT Inner Join A_Tahvil T On T.Code_Tahvil = TT.Code_Tahvil AND TT.Code_Amval Not In(Select Code_Amval From A_Enteghal_Dtl) Union Select TOP 100 Percent 'انتقال' as Noe,E.Code_Enteghal as Code_A,Code_Amval,Code_Personel,Code_AT_Makan,Code_AT_Hazine,Date_Enteghal As Date_A from A_Enteghal_Dtl EE Inner Join A_Enteghal E On E.Code_Enteghal = EE.Code_Enteghal AND Code_Amval Not In(Select Code_Amval From A_Enteghal_Dtl EE2 Inner Join A_Enteghal E2 On E2.Code_Enteghal = EE2.Code_Enteghal Where E2.Code_Personel_V = E.Code_Personel AND EE2.Code_Amval =EE.Code_Amval) Order By Date_A Desc
GO
-- As the 1394/09/01 upgrade creates it: assets held in a warehouse.
Create View [dbo].[V_Jamdar_A] as Select TOP 100 Percent 'انتقال' as Noe,E.Code_Enteghal as Code_A,Code_Amval,Code_Anbar_S as Code_Anbar,Code_AT_Makan,Code_AT_Hazine,Date_Enteghal As Date_A from A_Enteghal_Dtl EE Inner Join A_Enteghal E On E.Code_Enteghal = EE.Code_Enteghal AND Code_Amval Not In(Select Code_Amval From A_Enteghal_Dtl EE2 Inner Join A_Enteghal E2 On E2.Code_Enteghal = EE2.Code_Enteghal Where E2.Code_Anbar_V = E.Code_Anbar_S AND EE2.Code_Amval =EE.Code_Amval and E2.Date_Enteghal > E.Date_Enteghal  Union Select Code_Amval From A_Zayeat) Order By Date_A Desc
GO
-- Assets in a custodian's hands (script txt_V_Jamdar, altered 1394/03/22 when write-offs came):
-- V_Jamdar_Z's rows without written-off or sold assets.
CREATE VIEW [V_Jamdar] AS
SELECT [Noe], [Code_A], [Code_Amval], [Code_Personel], [Code_AT_Makan], [Code_AT_Hazine], [Date_A]
FROM [V_Jamdar_Z]
WHERE [Code_Personel] IS NOT NULL
  AND [Code_Amval] NOT IN (SELECT [Code_Amval] FROM [A_Zayeat])
  AND [Code_Amval] NOT IN (SELECT [Code_Amval] FROM [A_Forosh])
GO
-- Every movement of an asset (script txt_V_Ghardesh, 1394/04/01).
CREATE VIEW [V_Ghardesh] AS
SELECT N'خرید' AS [Noe], F.[Code_F] AS [Code_A], D.[Code_Amval], F.[Date_F] AS [Date_A], D.[Price] AS [Price] FROM [AT_Faktor_DTL] D INNER JOIN [AT_Faktor] F ON F.[Code_F] = D.[Code_F]
UNION ALL
SELECT N'تحویل', T.[Code_Tahvil], D.[Code_Amval], T.[Date_Tahvil], D.[Price] FROM [A_Tahvil_Dtl] D INNER JOIN [A_Tahvil] T ON T.[Code_Tahvil] = D.[Code_Tahvil]
UNION ALL
SELECT N'انتقال', E.[Code_Enteghal], D.[Code_Amval], E.[Date_Enteghal], 0 FROM [A_Enteghal_Dtl] D INNER JOIN [A_Enteghal] E ON E.[Code_Enteghal] = D.[Code_Enteghal]
UNION ALL
SELECT N'تعمیر', [Code_Tamir], [Code_Amval], [Date_Tamir], [Price_Tamir] FROM [A_Tamir]
UNION ALL
SELECT N'افزایش ارزش', [Code_Afzayesh], [Code_Amval], [Date_Afzayesh], [Price_Afzayesh] FROM [A_Afzayesh]
UNION ALL
SELECT N'فروش', [Code_Forosh], [Code_Amval], [Date_Forosh], [Price_Forosh] FROM [A_Forosh]
UNION ALL
SELECT N'ضایعات', [Code_Zayeat], [Code_Amval], [Date_Zayeat], [Price_Zayeat] FROM [A_Zayeat]
UNION ALL
SELECT N'استهلاک', [Code_Estehlak], [Code_Amval], [Date_Estehlak], [Price_Estehlak] FROM [A_Estehlak]
GO

-- ------------------------------------------------------------------ scalar functions
-- As the upgrade creates them.
Create FUNCTION [dbo].[Get_Child] (@Code_SC int)  RETURNS varchar(50) AS BEGIN Declare @Ret varchar(50) Select @Ret = Name_SC From SUB_Child Where ID_SC = @Code_SC Return (@Ret) END
GO
Create FUNCTION [dbo].[Get_AT_Groh](@Code_AT_Groh int) RETURNS varchar(250) AS BEGIN	DECLARE @SathName varchar(150)	Declare  @Code_AT_Groh2 int = 0	Declare @P_Code int	Declare @L_Name varchar(150) = ''	Declare @Pr_Code int	Set @SathName=''	Select @Code_AT_Groh2 = isnull(Code_AT_Groh,0) From AT_Groh Where Code_AT_Groh =@Code_AT_Groh  IF @Code_AT_Groh2 <> 0 begin			SET @P_Code=@Code_AT_Groh		while @P_Code <> 0 begin			SET @L_Name=@SathName			Select @SathName=Name_AT_Groh,@PR_Code=Code_C_GH From AT_Groh Where Code_AT_Groh=@P_Code			if not @SathName is null begin				if @Code_AT_Groh<>0 Set @SathName='/' + @SathName			SET @SathName=@SathName+@L_Name			SET @P_Code=@PR_CODE			end 			else Break		end	End Set @SathName = substring(@SathName,2,999) RETURN(@SathName) END
GO
CREATE FUNCTION [dbo].[Get_Name_AN] (@Code_AN int)  RETURNS varchar(150) AS BEGIN Declare @Ret varchar(150)='' Select @Ret =Name_Anbar From AT_Anbar Where Code_anbar = @Code_AN Return (@Ret) END
GO
CREATE FUNCTION [dbo].[Get_Name_Shobe] (@Code_Shobe int)  RETURNS varchar(150) AS BEGIN Declare @Ret varchar(150) Select @Ret =Name_Shobe From AT_Shobe Where Code_Shobe = @Code_Shobe Return (@Ret) END
GO
CREATE FUNCTION [dbo].[Get_Name_Forosh] (@Code_Forosh int)  RETURNS varchar(150) AS BEGIN Declare @Ret varchar(150) Select @Ret =Name_Forosh From AT_Forosh Where Code_Forosh = @Code_Forosh Return (@Ret) END
GO
CREATE FUNCTION [dbo].[Get_Name_Personel] (@Code_Personel int)  RETURNS varchar(150) AS BEGIN Declare @Ret varchar(150)='' Select @Ret =Name_Personel From AT_Personel Where Code_Personel = @Code_Personel Return (@Ret) END
GO
-- Next plate of a branch: branch code, group digit, 4-digit sequence (1393/02/04 form; the
-- 1393/10/20 script txt_Get_Pelak is lost).
CREATE FUNCTION [dbo].[Get_Pelak] (@Code_Shobe Smallint,@Code_Amval Int)  RETURNS varchar(15) AS BEGIN  declare @Ret varchar(15) declare @Groh varchar(2) Select @Groh = Code_AT_Groh-1 From AT_Amval inner Join AT_Kala On AT_Amval.Code_Kala = AT_Kala.Code_Kala Where Code_Amval = @Code_Amval Select @Ret =isnull(max(cast(SUBSTRING(pelak,LEN(@Code_Shobe)+1,10) as int)),0) + 1 From AT_Amval Where LEFT(Pelak,LEN(@Code_Shobe)) = @Code_Shobe Set @Ret = '00000000' + @Ret Set @Ret=ltrim(@Code_Shobe)+ @Groh + right(@Ret,4) Return (@Ret) END
GO
CREATE Function [dbo].[Get_Price_K](@Code_Amval int) returns bigint begin Declare @Price_F bigint = 0 Select @Price_F =Price From AT_Faktor_DTL FF Where Code_Amval = @Code_Amval return @Price_F end
GO
CREATE FUNCTION [dbo].[Get_Last_Pelak] (@Code_Amval int,@Pelak varchar(20))  RETURNS varchar(20) AS BEGIN  Declare @Ret varchar(50) Select top 1 @Ret = Pelak_N From A_Enteghal_Dtl Where Code_Amval = @Code_Amval Order By Code_Enteghal Desc	 if @Ret is null  begin Set @Ret = @Pelak end Return (@Ret) END
GO
Create FUNCTION [dbo].[Get_Last_Pelak_Pr] (@Code_Amval int,@Pelak varchar(20))  RETURNS varchar(20) AS BEGIN  Declare @Ret varchar(50) Select top 2 @Ret = Pelak_N From A_Enteghal_Dtl Where Code_Amval = @Code_Amval Order By Code_Enteghal Desc	 if @Ret is null  begin Set @Ret = @Pelak end Return (@Ret) END
GO
Create Function [dbo].[Get_Last_Person](@Code_Amval int) returns Varchar(100) begin Declare @Name_V varchar(50) = '' select @Name_V = dbo.Get_Name_Personel(Code_Personel) From V_Jamdar  WHere Code_Amval = @Code_Amval return @Name_V end
GO
Create Function [dbo].[Get_Last_Person_Code](@Code_Amval int) returns smallint begin Declare @Name_V int = 0 select @Name_V = Code_Personel From V_Jamdar_Z  WHere Code_Amval = @Code_Amval return @Name_V end
GO
Create Function dbo.Get_Estehlak_A(@Code_Amval int ,@Date_Tahvil varchar(10),@I int) returns smallint begin return ''  end
GO
-- Account name and next voucher number from the accounting database of company 1, period 1405
-- (Mdls_Amval.Dore_Select rewrites both for the company and period chosen in frm_Sanad).
-- RENBEBEX_Setting and RENBEBEX_Maly_* belong to the accounting program: stubs/Accounting.
CREATE FUNCTION [dbo].[H_Name_Hesab](@ACC_CODE varchar(50)) RETURNS varchar(100) AS BEGIN Declare @Ret varchar(100) Set @Ret = RENBEBEX_Maly_1_1405.dbo.H_Name_Hesab(@ACC_CODE,'/') Return (@Ret) END
GO
Create Function dbo.Max_Sanad() RETURNS int AS BEGIN declare @Code int Select @Code = isnull(MAX(Code_S)+1,1) From RENBEBEX_Maly_1_1405.dbo.HS_Sanad return @Code end
GO
-- Name of a physical place (Mdls_Report; never created by the upgrade).
CREATE FUNCTION [Get_AT_Makan] (@Code_AT_Makan INT) RETURNS NVARCHAR(150) AS
BEGIN
    DECLARE @Name NVARCHAR(150)
    SELECT @Name = [Name_AT_Makan] FROM [AT_Makan] WHERE [Code_AT_Makan] = @Code_AT_Makan
    RETURN @Name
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
-- Amount in words followed by its unit (mdls_Khadamat: Get_AH_Harf(Round(Price_Kol,0),'ریال')).
CREATE FUNCTION [Get_AH_Harf] (@Number BIGINT, @Vahed NVARCHAR(20)) RETURNS NVARCHAR(1000) AS
BEGIN
    RETURN [dbo].[DigitToPersianWord](@Number) + N' ' + @Vahed
END
GO
-- Accumulated depreciation of an asset (script txt_Get_Price_Z). Depreciation entries are
-- stored as negative amounts: frm_S_Estehlak shows Get_Price_END + Get_Estehlak as the book
-- value after the new entry.
CREATE FUNCTION [Get_Price_Z] (@Code_Amval INT) RETURNS BIGINT AS
BEGIN
    DECLARE @Z BIGINT
    SELECT @Z = SUM([Price_Estehlak]) FROM [A_Estehlak] WHERE [Code_Amval] = @Code_Amval
    RETURN ISNULL(@Z, 0)
END
GO
-- Book value (script txt_Get_Price_END): purchase price, plus value changes (frm_A_Afzayesh stores
-- a decrease negative and a write-down to scrap value, Noe_Afzayesh 2, positive), plus major
-- repairs, less a write-off (its amount is book value less scrap value), plus the (negative)
-- depreciation so far.
CREATE FUNCTION [Get_Price_END] (@Code_Amval INT) RETURNS BIGINT AS
BEGIN
    DECLARE @Price BIGINT, @Afzayesh BIGINT, @Tamir BIGINT, @Zayeat BIGINT
    SELECT @Price = [Price_First] FROM [AT_Amval] WHERE [Code_Amval] = @Code_Amval
    SELECT @Afzayesh = SUM(CASE [Noe_Afzayesh] WHEN 2 THEN -[Price_Afzayesh] ELSE [Price_Afzayesh] END) FROM [A_Afzayesh] WHERE [Code_Amval] = @Code_Amval
    SELECT @Tamir = SUM([Price_Tamir]) FROM [A_Tamir] WHERE [Code_Amval] = @Code_Amval
    SELECT @Zayeat = SUM([Price_Zayeat]) FROM [A_Zayeat] WHERE [Code_Amval] = @Code_Amval
    RETURN ISNULL(@Price, 0) + ISNULL(@Afzayesh, 0) + ISNULL(@Tamir, 0) - ISNULL(@Zayeat, 0) + [dbo].[Get_Price_Z](@Code_Amval)
END
GO
-- Depreciation of an asset up to @Date (script txt_Estehlak), by the method of its goods
-- (AT_Kala.Code_Ravesh -> AT_Ravesh: Noe_Ravesh 1 straight-line over the useful life Omr_Amval years
-- + Omr_Mah months, 2 declining at Vahed_Ravesh percent a year of the book value, 3 Vahed_Ravesh
-- percent a year of the purchase price, 4 a fixed Vahed_Ravesh rials a year, 0 none), for the months
-- of use: from the month of Date_B, or after the month of the last entry, through the month of @Date.
-- Times @Percent (100, or 30 for an asset in a warehouse), never below the scrap value Price_ES, and
-- returned negative as the entries are stored. Entries of transfer @Code_Enteghal itself are left
-- out, as the transfer replaces them.
CREATE FUNCTION [Get_Estehlak] (@Code_Amval INT, @Date NVARCHAR(10), @Percent INT, @Code_Enteghal INT) RETURNS INT AS
BEGIN
    DECLARE @First BIGINT, @ES BIGINT, @Life INT, @Start NVARCHAR(10), @Last NVARCHAR(10), @Noe INT, @Vahed BIGINT, @Months INT, @Amount BIGINT, @Book BIGINT
    SELECT @First = A.[Price_First], @ES = A.[Price_ES], @Life = ISNULL(A.[Omr_Amval], 0) * 12 + A.[Omr_Mah], @Start = A.[Date_B], @Noe = R.[Noe_Ravesh], @Vahed = R.[Vahed_Ravesh]
    FROM [AT_Amval] A INNER JOIN [AT_Kala] K ON K.[Code_Kala] = A.[Code_Kala] INNER JOIN [AT_Ravesh] R ON R.[Code_Ravesh] = K.[Code_Ravesh]
    WHERE A.[Code_Amval] = @Code_Amval
    IF @First IS NULL OR ISNULL(@Noe, 0) = 0 OR LEN(ISNULL(@Date, '')) < 7 RETURN 0
    SELECT @Last = MAX([Date_Estehlak]) FROM [A_Estehlak] WHERE [Code_Amval] = @Code_Amval AND ([Code_Enteghal] IS NULL OR [Code_Enteghal] <> @Code_Enteghal)
    SET @Months = CAST(LEFT(@Date, 4) AS INT) * 12 + CAST(SUBSTRING(@Date, 6, 2) AS INT)
    IF @Last IS NOT NULL
        SET @Months = @Months - (CAST(LEFT(@Last, 4) AS INT) * 12 + CAST(SUBSTRING(@Last, 6, 2) AS INT))
    ELSE IF LEN(ISNULL(@Start, '')) >= 7
        SET @Months = @Months - (CAST(LEFT(@Start, 4) AS INT) * 12 + CAST(SUBSTRING(@Start, 6, 2) AS INT)) + 1
    ELSE
        RETURN 0
    IF @Months <= 0 RETURN 0
    SELECT @Book = [dbo].[Get_Price_END](@Code_Amval) - ISNULL(SUM([Price_Estehlak]), 0) FROM [A_Estehlak] WHERE [Code_Amval] = @Code_Amval AND [Code_Enteghal] = @Code_Enteghal
    SET @Amount = CASE @Noe
        WHEN 1 THEN CASE WHEN @Life > 0 THEN FLOOR((@First - @ES) * @Months / @Life) ELSE 0 END
        WHEN 2 THEN FLOOR(@Book * @Vahed * @Months / 1200)
        WHEN 3 THEN FLOOR(@First * @Vahed * @Months / 1200)
        WHEN 4 THEN FLOOR(@Vahed * @Months / 12)
        ELSE 0 END
    SET @Amount = FLOOR(@Amount * @Percent / 100)
    IF @Book - @Amount < @ES SET @Amount = @Book - @ES
    IF @Amount < 0 SET @Amount = 0
    RETURN -@Amount
END
GO
-- Depreciation of a sold asset up to the sale date (frm_A_Forosh).
CREATE FUNCTION [Get_Estehlak_F] (@Code_Forosh INT) RETURNS INT AS
BEGIN
    DECLARE @Code_Amval INT, @Date NVARCHAR(10)
    SELECT @Code_Amval = [Code_Amval], @Date = [Date_Forosh] FROM [A_Forosh] WHERE [Code_Forosh] = @Code_Forosh
    RETURN ISNULL([dbo].[Get_Estehlak](@Code_Amval, @Date, 100, 0), 0)
END
GO
-- Where an asset is (script txt_GET_Vaziat; frm_G_Faktor compares it with 'انبار').
CREATE FUNCTION [Get_Vaziat] (@Code_Amval INT, @Noe INT) RETURNS NVARCHAR(20) AS
BEGIN
    IF EXISTS (SELECT * FROM [A_Forosh] WHERE [Code_Amval] = @Code_Amval) RETURN N'فروش'
    IF EXISTS (SELECT * FROM [A_Zayeat] WHERE [Code_Amval] = @Code_Amval) RETURN N'ضایعات'
    IF EXISTS (SELECT * FROM [V_Jamdar_Z] WHERE [Code_Amval] = @Code_Amval AND [Code_Personel] IS NOT NULL) RETURN N'تحویل'
    RETURN N'انبار'
END
GO
-- Checks before an asset is saved (script txt_Check_Amval): NULL when all is well, otherwise a
-- message; a leading "2" stops the save, a leading "1" only asks.
CREATE FUNCTION [Check_Amval] (@Code_Amval INT, @Code_Kala INT, @Code_Hesab INT, @Omr INT) RETURNS NVARCHAR(200) AS
BEGIN
    IF NOT EXISTS (SELECT * FROM [AT_Kala] WHERE [Code_Kala] = @Code_Kala) RETURN N'2 کالای انتخاب شده تعریف نشده است'
    IF NOT EXISTS (SELECT * FROM [AT_Hesab] WHERE [Code_Hesab] = @Code_Hesab) RETURN N'2 حساب انتخاب شده تعریف نشده است'
    IF ISNULL(@Omr, 0) = 0 RETURN N'1 عمر مفید صفر است؛ استهلاکی محاسبه نمی شود. ادامه می دهید؟'
    RETURN NULL
END
GO
CREATE FUNCTION [Check_Amlak] (@Code_Amlak INT, @Code_Kala INT, @Code_Hesab INT, @Omr INT) RETURNS NVARCHAR(200) AS
BEGIN
    IF NOT EXISTS (SELECT * FROM [AT_Kala] WHERE [Code_Kala] = @Code_Kala) RETURN N'2 کالای انتخاب شده تعریف نشده است'
    IF NOT EXISTS (SELECT * FROM [AT_Hesab] WHERE [Code_Hesab] = @Code_Hesab) RETURN N'2 حساب انتخاب شده تعریف نشده است'
    IF ISNULL(@Omr, 0) = 0 RETURN N'1 عمر مفید صفر است؛ استهلاکی محاسبه نمی شود. ادامه می دهید؟'
    RETURN NULL
END
GO

-- ------------------------------------------------------------------ voucher lines
-- The accounting voucher of each kind of document (Code_A = the document's code); PR_View_<kind>
-- turns the lines of one document into the view frm_Sanad shows and PR_Sanad posts: Code_H account,
-- Code_SF heading, Name_H account name, Sharh, Bed debit, Bes credit, Code_PR project (the custodian's
-- account), Code_Hz cost centre. Accounts come from the asset's accounting link (AT_Hesab: ACC_M
-- warehouse stock, ACC_E scrap expense, ACC_A accumulated depreciation, ACC_T repairs, ACC_F asset
-- heading, ACC_D sale income, ACC_H depreciation expense, ACC_Z loss on sale), the seller or buyer
-- (AT_Forosh.ACC_M) and the period (AT_Dore: tax, duty, discount).
CREATE VIEW [V_Sanad_Faktor] AS
SELECT D.[Code_F] AS [Code_A], H.[ACC_M] AS [Code_H], N'' AS [Code_SF], [dbo].[H_Name_Hesab](H.[ACC_M]) AS [Name_H], N'خرید ' + A.[Name_Amval] AS [Sharh], D.[Price] - D.[Takhfif] AS [Bed], 0 AS [Bes], N'' AS [Code_PR], 0 AS [Code_Hz]
FROM [AT_Faktor_DTL] D INNER JOIN [AT_Amval] A ON A.[Code_Amval] = D.[Code_Amval] INNER JOIN [AT_Hesab] H ON H.[Code_Hesab] = A.[Code_Hesab]
UNION ALL
SELECT F.[Code_F], R.[ACC_Mal], N'', [dbo].[H_Name_Hesab](R.[ACC_Mal]), N'مالیات', F.[Price_Mal], 0, N'', 0 FROM [AT_Faktor] F INNER JOIN [AT_Dore] R ON R.[Code_Dore] = F.[Dore] WHERE F.[Price_Mal] <> 0
UNION ALL
SELECT F.[Code_F], R.[ACC_Avarez], N'', [dbo].[H_Name_Hesab](R.[ACC_Avarez]), N'عوارض', F.[Price_Avarez], 0, N'', 0 FROM [AT_Faktor] F INNER JOIN [AT_Dore] R ON R.[Code_Dore] = F.[Dore] WHERE F.[Price_Avarez] <> 0
UNION ALL
SELECT F.[Code_F], R.[ACC_Takhfif], N'', [dbo].[H_Name_Hesab](R.[ACC_Takhfif]), N'تخفیف', 0, F.[Takhfif_F], N'', 0 FROM [AT_Faktor] F INNER JOIN [AT_Dore] R ON R.[Code_Dore] = F.[Dore] WHERE F.[Takhfif_F] <> 0
UNION ALL
SELECT F.[Code_F], S.[ACC_M], N'', [dbo].[H_Name_Hesab](S.[ACC_M]), N'فاکتور ' + F.[SN_F] + N' ' + S.[Name_Forosh], 0,
    (SELECT SUM(D.[Price] - D.[Takhfif]) FROM [AT_Faktor_DTL] D WHERE D.[Code_F] = F.[Code_F]) + F.[Price_Mal] + F.[Price_Avarez] - F.[Takhfif_F], N'', 0
FROM [AT_Faktor] F INNER JOIN [AT_Forosh] S ON S.[Code_Forosh] = F.[Code_Forosh]
GO
CREATE VIEW [V_Sanad_Tahvil] AS
SELECT T.[Code_Tahvil] AS [Code_A], H.[ACC_F] AS [Code_H], N'' AS [Code_SF], [dbo].[H_Name_Hesab](H.[ACC_F]) AS [Name_H], N'تحویل ' + A.[Name_Amval] + N' به ' + P.[Name_Personel] AS [Sharh], D.[Price] AS [Bed], 0 AS [Bes], ISNULL(P.[Code_ACC], N'') AS [Code_PR], T.[Code_AT_Hazine] AS [Code_Hz]
FROM [A_Tahvil] T INNER JOIN [A_Tahvil_Dtl] D ON D.[Code_Tahvil] = T.[Code_Tahvil] INNER JOIN [AT_Amval] A ON A.[Code_Amval] = D.[Code_Amval] INNER JOIN [AT_Hesab] H ON H.[Code_Hesab] = A.[Code_Hesab] INNER JOIN [AT_Personel] P ON P.[Code_Personel] = T.[Code_Personel]
UNION ALL
SELECT T.[Code_Tahvil], H.[ACC_M], N'', [dbo].[H_Name_Hesab](H.[ACC_M]), N'خروج ' + A.[Name_Amval] + N' از انبار', 0, D.[Price], N'', 0
FROM [A_Tahvil] T INNER JOIN [A_Tahvil_Dtl] D ON D.[Code_Tahvil] = T.[Code_Tahvil] INNER JOIN [AT_Amval] A ON A.[Code_Amval] = D.[Code_Amval] INNER JOIN [AT_Hesab] H ON H.[Code_Hesab] = A.[Code_Hesab]
GO
CREATE VIEW [V_Sanad_Enteghal] AS
SELECT E.[Code_Enteghal] AS [Code_A], H.[ACC_F] AS [Code_H], N'' AS [Code_SF], [dbo].[H_Name_Hesab](H.[ACC_F]) AS [Name_H], N'انتقال ' + A.[Name_Amval] AS [Sharh], [dbo].[Get_Price_END](A.[Code_Amval]) AS [Bed], 0 AS [Bes], ISNULL(P.[Code_ACC], N'') AS [Code_PR], E.[Code_AT_Hazine] AS [Code_Hz]
FROM [A_Enteghal] E INNER JOIN [A_Enteghal_Dtl] D ON D.[Code_Enteghal] = E.[Code_Enteghal] INNER JOIN [AT_Amval] A ON A.[Code_Amval] = D.[Code_Amval] INNER JOIN [AT_Hesab] H ON H.[Code_Hesab] = A.[Code_Hesab] LEFT JOIN [AT_Personel] P ON P.[Code_Personel] = E.[Code_Personel]
UNION ALL
SELECT E.[Code_Enteghal], H.[ACC_F], N'', [dbo].[H_Name_Hesab](H.[ACC_F]), N'انتقال ' + A.[Name_Amval], 0, [dbo].[Get_Price_END](A.[Code_Amval]), ISNULL(P.[Code_ACC], N''), 0
FROM [A_Enteghal] E INNER JOIN [A_Enteghal_Dtl] D ON D.[Code_Enteghal] = E.[Code_Enteghal] INNER JOIN [AT_Amval] A ON A.[Code_Amval] = D.[Code_Amval] INNER JOIN [AT_Hesab] H ON H.[Code_Hesab] = A.[Code_Hesab] LEFT JOIN [AT_Personel] P ON P.[Code_Personel] = E.[Code_Personel_V]
GO
CREATE VIEW [V_Sanad_Tamir] AS
SELECT T.[Code_Tamir] AS [Code_A], H.[ACC_F] AS [Code_H], N'' AS [Code_SF], [dbo].[H_Name_Hesab](H.[ACC_F]) AS [Name_H], N'تعمیر اساسی ' + A.[Name_Amval] AS [Sharh], T.[Price_Tamir] AS [Bed], 0 AS [Bes], N'' AS [Code_PR], 0 AS [Code_Hz]
FROM [A_Tamir] T INNER JOIN [AT_Amval] A ON A.[Code_Amval] = T.[Code_Amval] INNER JOIN [AT_Hesab] H ON H.[Code_Hesab] = A.[Code_Hesab]
UNION ALL
SELECT T.[Code_Tamir], H.[ACC_T], N'', [dbo].[H_Name_Hesab](H.[ACC_T]), N'تعمیر اساسی ' + A.[Name_Amval], 0, T.[Price_Tamir], N'', 0
FROM [A_Tamir] T INNER JOIN [AT_Amval] A ON A.[Code_Amval] = T.[Code_Amval] INNER JOIN [AT_Hesab] H ON H.[Code_Hesab] = A.[Code_Hesab]
GO
-- Increase: asset against income; decrease (stored negative): loss against the asset; write-down to
-- scrap value (Noe_Afzayesh 2): depreciation expense against accumulated depreciation.
CREATE VIEW [V_Sanad_Afzayesh] AS
SELECT T.[Code_Afzayesh] AS [Code_A], CASE T.[Noe_Afzayesh] WHEN 0 THEN H.[ACC_F] WHEN 1 THEN H.[ACC_Z] ELSE H.[ACC_H] END AS [Code_H], N'' AS [Code_SF],
    [dbo].[H_Name_Hesab](CASE T.[Noe_Afzayesh] WHEN 0 THEN H.[ACC_F] WHEN 1 THEN H.[ACC_Z] ELSE H.[ACC_H] END) AS [Name_H], N'تغییر ارزش ' + A.[Name_Amval] AS [Sharh], ABS(T.[Price_Afzayesh]) AS [Bed], 0 AS [Bes], N'' AS [Code_PR], 0 AS [Code_Hz]
FROM [A_Afzayesh] T INNER JOIN [AT_Amval] A ON A.[Code_Amval] = T.[Code_Amval] INNER JOIN [AT_Hesab] H ON H.[Code_Hesab] = A.[Code_Hesab]
UNION ALL
SELECT T.[Code_Afzayesh], CASE T.[Noe_Afzayesh] WHEN 0 THEN H.[ACC_D] WHEN 1 THEN H.[ACC_F] ELSE H.[ACC_A] END, N'',
    [dbo].[H_Name_Hesab](CASE T.[Noe_Afzayesh] WHEN 0 THEN H.[ACC_D] WHEN 1 THEN H.[ACC_F] ELSE H.[ACC_A] END), N'تغییر ارزش ' + A.[Name_Amval], 0, ABS(T.[Price_Afzayesh]), N'', 0
FROM [A_Afzayesh] T INNER JOIN [AT_Amval] A ON A.[Code_Amval] = T.[Code_Amval] INNER JOIN [AT_Hesab] H ON H.[Code_Hesab] = A.[Code_Hesab]
GO
-- The buyer pays the price; the accumulated depreciation and the asset's cost close; the difference
-- from the book value is income or loss on sale.
CREATE VIEW [V_Sanad_Forosh] AS
SELECT T.[Code_Forosh] AS [Code_A], S.[ACC_M] AS [Code_H], N'' AS [Code_SF], [dbo].[H_Name_Hesab](S.[ACC_M]) AS [Name_H], N'فروش ' + A.[Name_Amval] + N' به ' + S.[Name_Forosh] AS [Sharh], T.[Price_Forosh] AS [Bed], 0 AS [Bes], N'' AS [Code_PR], 0 AS [Code_Hz]
FROM [A_Forosh] T INNER JOIN [AT_Amval] A ON A.[Code_Amval] = T.[Code_Amval] INNER JOIN [AT_Forosh] S ON S.[Code_Forosh] = T.[Code_T_Forosh]
UNION ALL
SELECT T.[Code_Forosh], H.[ACC_A], N'', [dbo].[H_Name_Hesab](H.[ACC_A]), N'استهلاک انباشته ' + A.[Name_Amval], -[dbo].[Get_Price_Z](A.[Code_Amval]), 0, N'', 0
FROM [A_Forosh] T INNER JOIN [AT_Amval] A ON A.[Code_Amval] = T.[Code_Amval] INNER JOIN [AT_Hesab] H ON H.[Code_Hesab] = A.[Code_Hesab]
UNION ALL
SELECT T.[Code_Forosh], H.[ACC_F], N'', [dbo].[H_Name_Hesab](H.[ACC_F]), N'بهای تمام شده ' + A.[Name_Amval], 0, [dbo].[Get_Price_END](A.[Code_Amval]) - [dbo].[Get_Price_Z](A.[Code_Amval]), N'', 0
FROM [A_Forosh] T INNER JOIN [AT_Amval] A ON A.[Code_Amval] = T.[Code_Amval] INNER JOIN [AT_Hesab] H ON H.[Code_Hesab] = A.[Code_Hesab]
UNION ALL
SELECT T.[Code_Forosh], CASE WHEN T.[Price_Forosh] > [dbo].[Get_Price_END](A.[Code_Amval]) THEN H.[ACC_D] ELSE H.[ACC_Z] END, N'',
    [dbo].[H_Name_Hesab](CASE WHEN T.[Price_Forosh] > [dbo].[Get_Price_END](A.[Code_Amval]) THEN H.[ACC_D] ELSE H.[ACC_Z] END), N'سود و زیان فروش ' + A.[Name_Amval],
    CASE WHEN T.[Price_Forosh] < [dbo].[Get_Price_END](A.[Code_Amval]) THEN [dbo].[Get_Price_END](A.[Code_Amval]) - T.[Price_Forosh] ELSE 0 END,
    CASE WHEN T.[Price_Forosh] > [dbo].[Get_Price_END](A.[Code_Amval]) THEN T.[Price_Forosh] - [dbo].[Get_Price_END](A.[Code_Amval]) ELSE 0 END, N'', 0
FROM [A_Forosh] T INNER JOIN [AT_Amval] A ON A.[Code_Amval] = T.[Code_Amval] INNER JOIN [AT_Hesab] H ON H.[Code_Hesab] = A.[Code_Hesab]
WHERE T.[Price_Forosh] <> [dbo].[Get_Price_END](A.[Code_Amval])
GO
CREATE VIEW [V_Sanad_Zayeat] AS
SELECT T.[Code_Zayeat] AS [Code_A], H.[ACC_E] AS [Code_H], N'' AS [Code_SF], [dbo].[H_Name_Hesab](H.[ACC_E]) AS [Name_H], N'اسقاط ' + A.[Name_Amval] AS [Sharh], T.[Price_Zayeat] AS [Bed], 0 AS [Bes], N'' AS [Code_PR], 0 AS [Code_Hz]
FROM [A_Zayeat] T INNER JOIN [AT_Amval] A ON A.[Code_Amval] = T.[Code_Amval] INNER JOIN [AT_Hesab] H ON H.[Code_Hesab] = A.[Code_Hesab]
UNION ALL
SELECT T.[Code_Zayeat], H.[ACC_F], N'', [dbo].[H_Name_Hesab](H.[ACC_F]), N'اسقاط ' + A.[Name_Amval], 0, T.[Price_Zayeat], N'', 0
FROM [A_Zayeat] T INNER JOIN [AT_Amval] A ON A.[Code_Amval] = T.[Code_Amval] INNER JOIN [AT_Hesab] H ON H.[Code_Hesab] = A.[Code_Hesab]
GO
CREATE VIEW [V_Sanad_Estehlak] AS
SELECT T.[Code_Estehlak] AS [Code_A], H.[ACC_H] AS [Code_H], N'' AS [Code_SF], [dbo].[H_Name_Hesab](H.[ACC_H]) AS [Name_H], N'استهلاک ' + A.[Name_Amval] AS [Sharh], -T.[Price_Estehlak] AS [Bed], 0 AS [Bes], N'' AS [Code_PR], 0 AS [Code_Hz]
FROM [A_Estehlak] T INNER JOIN [AT_Amval] A ON A.[Code_Amval] = T.[Code_Amval] INNER JOIN [AT_Hesab] H ON H.[Code_Hesab] = A.[Code_Hesab]
UNION ALL
SELECT T.[Code_Estehlak], H.[ACC_A], N'', [dbo].[H_Name_Hesab](H.[ACC_A]), N'استهلاک ' + A.[Name_Amval], 0, -T.[Price_Estehlak], N'', 0
FROM [A_Estehlak] T INNER JOIN [AT_Amval] A ON A.[Code_Amval] = T.[Code_Amval] INNER JOIN [AT_Hesab] H ON H.[Code_Hesab] = A.[Code_Hesab]
GO

-- ------------------------------------------------------------------ procedures
-- Drops a temporary view, procedure or table by name (frm_T_Amval, Mdls_Update).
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

-- frm_Sanad's view of the voucher lines of one document: the scripts txt_PR_View_<kind> (called as
-- "dbo.PR_View_<kind> code,'view'"; the handover one is spelt PR_View_Tavhvil where it is called).
CREATE PROCEDURE [PR_View_Sanad] @Kind NVARCHAR(20), @Code INT, @Name_View NVARCHAR(128) AS
BEGIN
    EXEC [Del_Filde] @Name_View
    EXEC (N'CREATE VIEW [' + @Name_View + N'] AS SELECT [Code_H], [Code_SF], [Name_H], [Sharh], [Bed], [Bes], [Code_PR], [Code_Hz] FROM [V_Sanad_' + @Kind + N'] WHERE [Code_A] = ' + CAST(@Code AS NVARCHAR(12)))
END
GO
CREATE PROCEDURE [PR_View_Faktor] @Code INT, @Name_View NVARCHAR(128) AS EXEC [PR_View_Sanad] N'Faktor', @Code, @Name_View
GO
CREATE PROCEDURE [PR_View_Tavhvil] @Code INT, @Name_View NVARCHAR(128) AS EXEC [PR_View_Sanad] N'Tahvil', @Code, @Name_View
GO
CREATE PROCEDURE [PR_View_Enteghal] @Code INT, @Name_View NVARCHAR(128) AS EXEC [PR_View_Sanad] N'Enteghal', @Code, @Name_View
GO
CREATE PROCEDURE [PR_View_Tamir] @Code INT, @Name_View NVARCHAR(128) AS EXEC [PR_View_Sanad] N'Tamir', @Code, @Name_View
GO
CREATE PROCEDURE [PR_View_Afzayesh] @Code INT, @Name_View NVARCHAR(128) AS EXEC [PR_View_Sanad] N'Afzayesh', @Code, @Name_View
GO
CREATE PROCEDURE [PR_View_Forosh] @Code INT, @Name_View NVARCHAR(128) AS EXEC [PR_View_Sanad] N'Forosh', @Code, @Name_View
GO
CREATE PROCEDURE [PR_View_Zayeat] @Code INT, @Name_View NVARCHAR(128) AS EXEC [PR_View_Sanad] N'Zayeat', @Code, @Name_View
GO
CREATE PROCEDURE [PR_View_Estehlak] @Code INT, @Name_View NVARCHAR(128) AS EXEC [PR_View_Sanad] N'Estehlak', @Code, @Name_View
GO
-- Posts the lines of frm_Sanad's view as voucher @Code_S in accounting database @Name_DB (script
-- txt_PR_Sanad; called as "dbo.PR_Sanad 'view', code, 'date', 'description', user, 'database'").
CREATE PROCEDURE [PR_Sanad] @Name_View NVARCHAR(128), @Code_S INT, @Date_S NVARCHAR(10), @Sharh NVARCHAR(250), @Code_User INT, @Name_DB NVARCHAR(128) AS
BEGIN
    EXEC (N'INSERT INTO [' + @Name_DB + N'].[dbo].[HS_Sanad] ([Code_S], [Date_S], [Sharh_S], [Code_User]) VALUES (' + CAST(@Code_S AS NVARCHAR(12)) + N', N''' + REPLACE(@Date_S, N'''', N'''''') + N''', N''' + REPLACE(@Sharh, N'''', N'''''') + N''', ' + CAST(@Code_User AS NVARCHAR(12)) + N')')
    EXEC (N'INSERT INTO [' + @Name_DB + N'].[dbo].[HS_Sanad_Dtl] ([Code_S], [Code_H], [Code_SF], [Sharh], [Bed], [Bes], [Code_PR], [Code_Hz]) SELECT ' + CAST(@Code_S AS NVARCHAR(12)) + N', [Code_H], [Code_SF], [Sharh], [Bed], [Bes], [Code_PR], [Code_Hz] FROM [' + @Name_View + N']')
END
GO

-- ------------------------------------------------------------------ seed rows
-- UPD11/UPV12 are Mdl_EncryptStr(value, Update_Enc = "UPDATE_ENCRYPTION_KEY") (Amval Mdls_Update.vb):
-- UPD11 = the last upgrade step (1399/05/10), so no step runs; UPV12 = "0", so the first start
-- stamps the program's version.
INSERT INTO [Setting] ([Code_Set], [Titr_Report], [Company_Desc], [Company_ADD], [Date_Set], [Back_Dir], [Back_Auto], [Back_Sub], [Back_Client], [Back_Enc], [Back_Pass], [Back_Noe], [UPD11], [UPV12], [Company_Logo], [Dore])
VALUES (1, N'', N'', N'', GETDATE(), N'', 0, 0, 0, 0, N'', 0, N'yXecmqW0lHFSwQxp5WuqAg==', N'6kmKvQhI8n8=', NULL, 1405)
GO
-- First user: code 1, password 1234 (Mdl_UserCheck compares ID_S with
-- Mdl_EncryptStr(password, MdlsLock.Encript_Pass)); every right of MDL_Short_Load ticked and level 1.
INSERT INTO [User_Setting] ([Code_User], [Name_User], [Pass], [ID_S], [LVU], [EN_H], [EN_M], [PLW], [Tel_User], [Mobile_User], [Email_User], [Date_User], [BGN])
VALUES (1, N'مدیر سیستم', N'', N'z8VKtZjI6OQ=', N'MQO9jc+4O4c=',
    N'MkQAQVJ8UHg8tGg+rDjOHalMpUFwNHsmQRbKwugHx1y+Cpw7q69EgeiKWyBfxYvRPU1U/k8o2RGIpgM+o9AxzSlK6ETpGqV5',
    N'A5E+1HXsCeQgk2ZDHF6s1abktiErn5kwJ5EB31CRTLJZye/MWE4RNwhu525S2Alk',
    N'2wMlHr1BtW4RlSFfE6OsfF3FJ+bwGGViQWGw4bgWPcFyklYrNyXDNe5d9r0DsO8C',
    N'', N'', N'', N'', 1)
GO
-- Rows the upgrade seeds: statuses (1391/07/10, copied into SUB_Child 1392/11/21), the head
-- office as branch and warehouse 100, seller 1, the period (1392 row, and the current one).
INSERT INTO [AT_Vaziat] ([Code_AT_Vaziat], [Name_AT_Vaziat]) VALUES (1, N'کالای جدید')
GO
INSERT INTO [AT_Vaziat] ([Code_AT_Vaziat], [Name_AT_Vaziat]) VALUES (2, N'کالای استوک')
GO
INSERT INTO [SUB_Child] ([ID_SC], [Code_SC], [Noe_SC], [Name_SC]) VALUES (1011, 1, 101, N'کالای جدید')
GO
INSERT INTO [SUB_Child] ([ID_SC], [Code_SC], [Noe_SC], [Name_SC]) VALUES (1012, 2, 101, N'کالای استوک')
GO
INSERT INTO [AT_Shobe] ([Code_Shobe], [Name_Shobe], [ACC_M], [ACC_E], [ACC_A], [ACC_T], [ACC_F], [Code_User], [Date_Update], [BGN]) VALUES (100, N'دفتر مرکزی', N'', N'', N'', N'', N'', 1, GETDATE(), 1)
GO
INSERT INTO [AT_Anbar] ([Code_Anbar], [Name_Anbar], [ACC_M], [ACC_E], [ACC_A], [ACC_T], [ACC_F], [Code_User], [Date_Update], [BGN]) VALUES (100, N'دفتر مرکزی', N'', N'', N'', N'', N'', 1, GETDATE(), 1)
GO
INSERT INTO [AT_Forosh] ([Code_Forosh], [Name_Forosh], [ACC_M], [Code_User], [Date_Update], [BGN]) VALUES (1, N'فروشنده 1', N'', 1, GETDATE(), 1)
GO
INSERT INTO [AT_Dore] ([Code_Dore], [Darsad_Mal], [Darsad_Avarez], [ACC_Mal], [ACC_Avarez], [ACC_Takhfif], [BGN], [Date_Update]) VALUES (1392, 3.2, 2.8, N'', N'', N'', 1, GETDATE())
GO
INSERT INTO [AT_Dore] ([Code_Dore], [Darsad_Mal], [Darsad_Avarez], [ACC_Mal], [ACC_Avarez], [ACC_Takhfif], [BGN], [Date_Update]) VALUES (1405, 3.2, 2.8, N'', N'', N'', 1, GETDATE())
GO
-- Lists that have no editor in the program: units and cost centres (SUB_Child), asset groups
-- (AT_Groh, whose code less one is the group digit of a plate) and physical places (AT_Makan).
INSERT INTO [SUB_Child] ([ID_SC], [Code_SC], [Noe_SC], [Name_SC]) VALUES (1001, 1, 100, N'عدد')
GO
INSERT INTO [SUB_Child] ([ID_SC], [Code_SC], [Noe_SC], [Name_SC]) VALUES (1002, 2, 100, N'دستگاه')
GO
INSERT INTO [SUB_Child] ([ID_SC], [Code_SC], [Noe_SC], [Name_SC]) VALUES (1021, 1, 102, N'اداری')
GO
INSERT INTO [SUB_Child] ([ID_SC], [Code_SC], [Noe_SC], [Name_SC]) VALUES (1022, 2, 102, N'فروش')
GO
INSERT INTO [AT_Groh] ([Code_AT_Groh], [Name_AT_Groh], [Code_C_GH]) VALUES (1, N'اثاثیه و منصوبات', 0)
GO
INSERT INTO [AT_Groh] ([Code_AT_Groh], [Name_AT_Groh], [Code_C_GH]) VALUES (2, N'ماشین آلات و تجهیزات', 0)
GO
INSERT INTO [AT_Groh] ([Code_AT_Groh], [Name_AT_Groh], [Code_C_GH]) VALUES (3, N'وسایط نقلیه', 0)
GO
INSERT INTO [AT_Makan] ([Code_AT_Makan], [Name_AT_Makan], [Code_C_GH], [NG]) VALUES (1, N'ساختمان مرکزی', 0, N'01')
GO
