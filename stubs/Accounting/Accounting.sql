-- =====================================================================================
-- Stand-in for the accounting program's databases, which are outside this product: the fixed-assets
-- program (Amval) reads account names and the next voucher number from them and posts its
-- vouchers into them (Mdls_Amval.Dore_Select, frm_Sanad, procedure PR_Sanad in db/Amval.sql); the
-- The CRM posts its sales invoices and receipts into its period's database (F_Dore.Name_F_DB,
-- frm_ACC_Sanad, procedures PR_ACC_* in db/CRM.sql).
-- RENBEBEX_Setting.E_Dore names the company of each period; RENBEBEX_Maly_<company>_<period> holds
-- that company's accounts (HS_Hesab), vouchers (HS_Sanad) and voucher lines (HS_Sanad_Dtl).
-- Load it after db/Amval.sql: stubs/SqlServer/start.sh db/Amval.sql stubs/Accounting/Accounting.sql
-- =====================================================================================
CREATE DATABASE [RENBEBEX_Setting]
GO
USE [RENBEBEX_Setting]
GO
CREATE TABLE [E_Dore] (
    [Code_Dore] INT NOT NULL PRIMARY KEY,
    [Code_Comp] INT NOT NULL
)
GO
INSERT INTO [E_Dore] ([Code_Dore], [Code_Comp]) VALUES (1405, 1)
GO
CREATE DATABASE [RENBEBEX_Maly_1_1405]
GO
USE [RENBEBEX_Maly_1_1405]
GO
CREATE TABLE [HS_Hesab] (
    [Code_H] NVARCHAR(30) NOT NULL PRIMARY KEY,
    [Name_H] NVARCHAR(100) NOT NULL
)
GO
CREATE TABLE [HS_Sanad] (
    [Code_S] INT NOT NULL PRIMARY KEY,
    [Date_S] NVARCHAR(10) NOT NULL,
    [Sharh_S] NVARCHAR(250) NULL,
    [Code_User] INT NOT NULL
)
GO
CREATE TABLE [HS_Sanad_Dtl] (
    [ID_SD] INT IDENTITY(1,1) PRIMARY KEY,
    [Code_S] INT NOT NULL,
    [Code_H] NVARCHAR(30) NULL,
    [Code_SF] NVARCHAR(30) NULL,
    [Sharh] NVARCHAR(250) NULL,
    [Bed] BIGINT NOT NULL,
    [Bes] BIGINT NOT NULL,
    [Code_PR] NVARCHAR(30) NULL,
    [Code_Hz] INT NULL,
    CONSTRAINT [FK_HS_Sanad_Dtl_HS_Sanad] FOREIGN KEY ([Code_S]) REFERENCES [HS_Sanad] ([Code_S]) ON DELETE CASCADE
)
GO
-- Name of an account; the second argument is the separator of the levels of a compound code.
CREATE FUNCTION [H_Name_Hesab] (@Code_H NVARCHAR(50), @Sep NVARCHAR(5)) RETURNS NVARCHAR(100) AS
BEGIN
    DECLARE @Name NVARCHAR(100)
    SELECT @Name = [Name_H] FROM [HS_Hesab] WHERE [Code_H] = REPLACE(@Code_H, @Sep, N'')
    RETURN ISNULL(@Name, @Code_H)
END
GO
INSERT INTO [HS_Hesab] ([Code_H], [Name_H]) VALUES (N'1201', N'اموال و تجهیزات')
GO
INSERT INTO [HS_Hesab] ([Code_H], [Name_H]) VALUES (N'1202', N'موجودی انبار اموال')
GO
INSERT INTO [HS_Hesab] ([Code_H], [Name_H]) VALUES (N'1209', N'استهلاک انباشته')
GO
INSERT INTO [HS_Hesab] ([Code_H], [Name_H]) VALUES (N'2101', N'حسابهای پرداختنی')
GO
INSERT INTO [HS_Hesab] ([Code_H], [Name_H]) VALUES (N'6101', N'درآمد فروش دارایی')
GO
INSERT INTO [HS_Hesab] ([Code_H], [Name_H]) VALUES (N'8101', N'هزینه استهلاک')
GO
INSERT INTO [HS_Hesab] ([Code_H], [Name_H]) VALUES (N'8102', N'هزینه تعمیرات')
GO
INSERT INTO [HS_Hesab] ([Code_H], [Name_H]) VALUES (N'8103', N'زیان فروش و اسقاط دارایی')
GO
-- The CRM's accounts (PR_ACC_* in db/CRM.sql).
INSERT INTO [HS_Hesab] ([Code_H], [Name_H]) VALUES (N'1101', N'صندوق')
GO
INSERT INTO [HS_Hesab] ([Code_H], [Name_H]) VALUES (N'1102', N'بانک')
GO
INSERT INTO [HS_Hesab] ([Code_H], [Name_H]) VALUES (N'1103', N'اسناد دریافتنی')
GO
INSERT INTO [HS_Hesab] ([Code_H], [Name_H]) VALUES (N'1301', N'حسابهای دریافتنی')
GO
INSERT INTO [HS_Hesab] ([Code_H], [Name_H]) VALUES (N'2201', N'مالیات بر ارزش افزوده')
GO
INSERT INTO [HS_Hesab] ([Code_H], [Name_H]) VALUES (N'4101', N'فروش')
GO
