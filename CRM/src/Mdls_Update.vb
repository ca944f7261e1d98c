''' <summary>
''' Brings the database schema up to the level this build expects and reconciles the stored program
''' version with the running one. A single function reads an encrypted last-update date and version
''' from S_Setting and decrypts them with the shared key in Update_Enc. It then runs each dated
''' block of SQL whose date is later than the stored date, in ascending date order, so later blocks
''' can rely on objects made by earlier ones. Several blocks take their SQL from text boxes on
''' frm_ST_Load, so that form's controls must hold their text before the call. Finally the running
''' assembly version is checked against the stored one, and the newest block date is written back
''' encrypted so those blocks are skipped on the next start.
''' </summary>
Module Mdls_Update

    '-------------------------  Update Date
    Public Update_Date As String
    ''' <summary>
    ''' Set to the date of the newest update block once the update function has passed its blocks,
    ''' so other code can read the schema level this build targets.
    ''' </summary>
    Public Date_Update As String

    ''' <summary>
    ''' Key given to both Mdl_EncryptStr and Mdl_DecryptStr for the UPD11 and UPV12 values, so what
    ''' is written to S_Setting here is read back with the same key on the next start.
    ''' </summary>
    Public Update_Enc As String = "&*#$SDG"

    ''' <summary>
    ''' Runs every schema step newer than the stored update date, then syncs the stored version with
    ''' the assembly version. It returns True on every path that returns; when the user declines to
    ''' continue with an older program, End stops the application instead.
    ''' </summary>
    Public Function Mdl_Setting_Update_Master() As Boolean


        ' The starting value is handed to Find_Dual_Data together with the query, and it is later
        ' decrypted as the stored program version.
        Dim UV12 As String = "1000000000"
        ' This literal never takes part in a comparison, because the Find_Dual_Data result
        ' replaces it before any use.
        Dim UD11 As String = "1395/09/01"
        ' Holds the running assembly version with its dots removed, read as a number.
        Dim L As Long
        ' The date of the newest update block, kept in one place so Date_Update and the stored
        ' UPD11 both receive it.
        Dim D As String

        ' Queries UPD11 and UPV12 from S_Setting; the returned value becomes the encrypted
        ' last-update date.
        UD11 = MdlsPoblic.E_Data.Find_Dual_Data(frm_ST_Load, "Select UPD11,UPV12 From S_Setting", UV12)

        ' In VB a string compared with = Nothing is also true when it is empty, so either result
        ' inserts a default S_Setting row. UD11 is not queried again after that insert.
        If UD11 = Nothing Then
            ' آپديت در اين جدول به بانک اطلاعاتي اضافه شده است-------------------- :
            'Make Setting in New Version---------------------------------------------------------- :
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Insert into S_Setting Values (1,'','','',GETDATE(),'',0,0,0,'','','',null,null,'','',5038,'','')", True, "")

        End If

        ' Both values are stored encrypted, so they are decrypted before the date and version
        ' comparisons below.
        UD11 = MdlsPoblic.E_Public.Mdl_DecryptStr(UD11, Update_Enc)
        UV12 = MdlsPoblic.E_Public.Mdl_DecryptStr(UV12, Update_Enc)


        ' The dates are fixed-width yyyy/mm/dd strings, so plain string comparison follows date
        ' order. For example, "1396/01/20" < "1396/02/06" because the first difference is '1'
        ' against '2' in the month. The test is strict, so a database stamped "1396/02/10" skips
        ' that block and every earlier one and runs from 1396/02/20 on. Inside this block the old
        ' foreign key is dropped first, then the column is renamed, and then a key under the new
        ' name is added on the renamed column; that last step needs the rename to have happened.
        If UD11 < "1395/12/09" Then
            ' آپديت در اين جدول به بانک اطلاعاتي اضافه شده است----------- :
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.K_Nobat	DROP CONSTRAINT FK_K_Nobat_SUB_Child_Foroshande", True, "")
            ' آپديت در اين جدول به بانک اطلاعاتي اضافه شده است__________________ : 
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "EXECUTE sp_rename N'dbo.K_Nobat.Code_SL_Foroshande', N'Code_SL_Reserv', 'COLUMN' ", True, "")
            ' آپديت در اين جدول به بانک اطلاعاتي اضافه شده است-------------------- :
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.K_Nobat ADD CONSTRAINT	FK_K_Nobat_SUB_Child_Reserv FOREIGN KEY	(Code_SL_Reserv) REFERENCES dbo.SUB_Child(ID_SC) ON UPDATE  NO ACTION ON DELETE  NO ACTION ", True, "")


        End If

        '> 1396/01/20
        If UD11 < "1396/01/20" Then

            'Add PR_VOIP_Name  ----------------------------------------------------------------------------
            ' آپديت در اين جدول به بانک اطلاعاتي اضافه شده است----------- :
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Create Proc PR_VOIP_Name (@Code_CRM int) as Select 5 as Stars,Date_Tavalod,Onvan,Name_Contacts,Name_Company,0 as Price_Bedehi,Pic_Contacts,'' as Name_Soft,'#55555' as Color From C_Contacts", True, "")

            'Add F_Hazine  ----------------------------------------------------------------------------
            ' آپديت در اين جدول به بانک اطلاعاتي اضافه شده است----------- :
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Create Table F_Hazine (Code_F_Hazine  Int Not Null ,Date_F_Hazine  Char(10) Not Null ,SN_F_Hazine  VarChar(12) Not Null ,Tavasot  VarChar(50) Not Null ,BGM  TinyInt Not Null ,Noe_F_Hazine  TinyInt Not Null ,Price_F_Hazine  Money Not Null ,Matn_F_Hazine  VarChar(200) Not Null ,Code_F_Dore  Int Not Null ,Code_F_Sandogh  Int Not Null ,Code_SL_Sarfasl int NOT NULL,CH_IS  Bit Not Null ,CH_Hesab  VarChar(15) Null ,CH_Code  VarChar(10) Null ,CH_Code_Bank  Int Null ,CH_Shobe  VarChar(50) Null ,CH_Sarresid  Char(10) Null ,Level_U  TinyInt Not Null ,BGN  TinyInt Not Null ,Code_User  Int Not Null ,Code_Shobe  Int Not Null ,Date_Update  SmallDateTime Not Null ,Save_Setting  VarChar(50) Not Null ) ALTER TABLE F_Hazine ADD CONSTRAINT PK_F_Hazine PRIMARY KEY CLUSTERED (Code_F_Hazine) ON [PRIMARY] ALTER TABLE F_Hazine ADD CONSTRAINT FK_F_Hazine_F_Dore_F_Dore FOREIGN KEY (Code_F_Dore) REFERENCES F_Dore (Code_F_Dore) ON UPDATE  NO ACTION ON DELETE  NO ACTION  ALTER TABLE F_Hazine ADD CONSTRAINT FK_F_Hazine_User_User FOREIGN KEY (Code_User) REFERENCES S_User_Setting (Code_User) ON UPDATE  NO ACTION ON DELETE  NO ACTION  ALTER TABLE F_Hazine ADD CONSTRAINT FK_F_Hazine_Shobe_Shobe FOREIGN KEY (Code_Shobe) REFERENCES S_Shobe (Code_Shobe) ON UPDATE  NO ACTION ON DELETE  NO ACTION  ALTER TABLE F_Hazine ADD CONSTRAINT FK_F_Hazine_SUB_Child_Sarfasl FOREIGN KEY (Code_SL_Sarfasl) REFERENCES SUB_Child (ID_SC) ON UPDATE  NO ACTION ON DELETE  NO ACTION ", True, "")


            '------------------------------------------------------

            'Fix PR_Cardex_Khadamat  ----------------------------------------------------------------------
            ' آپديت در اين جدول به بانک اطلاعاتي اضافه شده است----------- :
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "CREATE proc [dbo].[PR_Cardex_Khadamat] (@Code_Contacts int) as Select K.Code_K_Kala as [کد کالا],Name_K_Kala as [نام کالا],dbo.Get_Child(K.Code_SL_Vahed) as [واحد شمارش],cast(count(F.Code_K_Khadamat) as money) as [تعداد فاکتور],cast(Sum(Num_Kala) as money) as [جمع خرید],cast(Sum(Num_Kala * Price_Kala) as money) as [جمع مبلغ]From K_Khadamat F Inner Join K_Khadamat_DTL  FF On F.Code_K_Khadamat = FF.Code_K_Khadamat Inner Join K_Kala K On FF.Code_K_Kala = K.Code_K_Kala Where Code_Contacts = @Code_Contacts Group By K.Code_K_Kala,Name_K_Kala,Code_SL_Vahed Order By Sum(Num_Kala) Desc ", True, "")

            '------------------------------------------------------

            'Add C_Survey  ----------------------------------------------------------------------
            ' آپديت در اين جدول به بانک اطلاعاتي اضافه شده است----------- :
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Create Table C_Survey (Code_C_Survey  Int Not Null ,Date_C_Survey  Char(10) Not Null ,Code_SL_Survery  Int Not Null ,Rate_1  TinyInt Not Null ,Rate_2  TinyInt Not Null ,Rate_3  TinyInt Not Null ,Matn_C_Survey  VarChar(200) Not Null ,Code_Contacts  Int Null ,Code_F_Faktor  Int Null ,Code_K_Khadamat  Int Null ,Mobile  VarChar(11) Null ,Name_C_Survey  VarChar(50) Not Null ,Fori_C_Survey  TinyInt Not Null ,Security_C_Survey  TinyInt Not Null ,BGN  TinyInt Not Null ,Code_User  Int Not Null ,Code_Shobe  Int Not Null	,Date_Update  SmallDateTime Not Null ,Save_Setting  VarChar(50) Not Null )", True, "")
            ' The primary key and foreign keys go in a separate command after the CREATE TABLE,
            ' because they need C_Survey to exist first.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "ALTER TABLE C_Survey ADD CONSTRAINT PK_C_Survey PRIMARY KEY CLUSTERED (Code_C_Survey) ON [PRIMARY] ALTER TABLE C_Survey ADD CONSTRAINT FK_C_Survey_SUB_Child_Survery FOREIGN KEY (Code_SL_Survery) REFERENCES dbo.SUB_Child (ID_SC) ON UPDATE  NO ACTION ON DELETE  NO ACTION  ALTER TABLE C_Survey ADD CONSTRAINT FK_C_Survey_Contacts_Contacts FOREIGN KEY (Code_Contacts) REFERENCES C_Contacts (Code_Contacts) ON UPDATE  NO ACTION ON DELETE  NO ACTION  ALTER TABLE C_Survey ADD CONSTRAINT FK_C_Survey_F_Faktor_F_Faktor FOREIGN KEY (Code_F_Faktor) REFERENCES F_Faktor (Code_F_Faktor) ON UPDATE  NO ACTION ON DELETE  NO ACTION  ALTER TABLE C_Survey ADD CONSTRAINT FK_C_Survey_K_Khadamat_K_Khadamat FOREIGN KEY (Code_K_Khadamat) REFERENCES K_Khadamat (Code_K_Khadamat) ON UPDATE  NO ACTION ON DELETE  NO ACTION  ALTER TABLE C_Survey ADD CONSTRAINT FK_C_Survey_User_User FOREIGN KEY (Code_User) REFERENCES S_User_Setting (Code_User) ON UPDATE  NO ACTION ON DELETE  NO ACTION  ALTER TABLE C_Survey ADD CONSTRAINT FK_C_Survey_Shobe_Shobe FOREIGN KEY (Code_Shobe) REFERENCES S_Shobe (Code_Shobe) ON UPDATE  NO ACTION ON DELETE  NO ACTION ", True, "")

            '------------------------------------------------------

            'Add K_Nobat_DTL  ----------------------------------------------------------------------
            ' آپديت در اين جدول به بانک اطلاعاتي اضافه شده است----------- :
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[K_Nobat_DTL]([Code_K_Nobat_DTL] [int] IDENTITY(1,1) NOT NULL,[Code_K_Nobat] [int] NOT NULL,[Code_K_Kala] [int] NOT NULL, CONSTRAINT [PK_K_Nobat_DTL] PRIMARY KEY CLUSTERED ([Code_K_Nobat_DTL] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY]", True, "")
            ' Both foreign keys for K_Nobat_DTL follow its CREATE TABLE in the same block. The key
            ' to K_Nobat cascades updates and deletes, so detail rows follow their K_Nobat row.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[K_Nobat_DTL]  WITH CHECK ADD  CONSTRAINT [FK_K_Nobat_DTL_K_Kala] FOREIGN KEY([Code_K_Kala]) REFERENCES [dbo].[K_Kala] ([Code_K_Kala]) ALTER TABLE [dbo].[K_Nobat_DTL] CHECK CONSTRAINT [FK_K_Nobat_DTL_K_Kala]", True, "")

            '------------------------------------------------------
            ' آپديت در اين جدول به بانک اطلاعاتي اضافه شده است----------- :
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[K_Nobat_DTL]  WITH CHECK ADD  CONSTRAINT [FK_K_Nobat_DTL_K_Nobat] FOREIGN KEY([Code_K_Nobat]) REFERENCES [dbo].[K_Nobat] ([Code_K_Nobat]) ON UPDATE CASCADE ON DELETE CASCADE ALTER TABLE [dbo].[K_Nobat_DTL] CHECK CONSTRAINT [FK_K_Nobat_DTL_K_Nobat]", True, "")


        End If


        ' A stored version equal to this exact value is rewritten in S_Setting, encrypted, and in
        ' UV12 to a replacement value. The version check further down then compares against the
        ' replacement. The UPDATE has no WHERE clause, so it changes every S_Setting row.
        If UV12 = "2201711210" Then
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Update S_Setting Set Date_Set = GETDATE(),UPV12 = '" & MdlsPoblic.E_Public.Mdl_EncryptStr("22017411", Update_Enc) & "' ", True, "")
            UV12 = "22017411"
        End If


        '=============   Update 1396/01/27
        If UD11 < "1396/01/27" Then

            'Add Code_K_Nobat  ----------------------------------------------------------------------
            ' آپديت در اين جدول به بانک اطلاعاتي اضافه شده است----------- :
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "ALTER TABLE K_Khadamat Add Code_K_Nobat Int Null", True, "")
            ' آپديت در اين جدول به بانک اطلاعاتي اضافه شده است----------- :
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "ALTER TABLE K_Khadamat WITH CHECK ADD  CONSTRAINT [FK_K_Khadamat_K_Nobat] FOREIGN KEY([Code_K_Nobat]) REFERENCES [dbo].[K_Nobat] ([Code_K_Nobat]) ON UPDATE CASCADE  ALTER TABLE K_Khadamat CHECK CONSTRAINT [FK_K_Khadamat_K_Nobat]", True, "")


        End If


        '=============   Update 1396/02/06
        If UD11 < "1396/02/06" Then
            ' The new NOT NULL columns carry defaults so that rows already in F_Dore and S_Shobe
            ' are filled when the column is added.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "ALTER TABLE F_Dore Add Darad_Maliat smallInt Not Null Default(0)", True, "")
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Alter Table S_Shobe Add Code_Posti Varchar(10) Not Null Default(''),Code_Meli Varchar(10) Not Null Default(''),Code_Eghtesadi Varchar(10) Not Null Default(''),Logo_Shobe Image Null", True, "")
        End If


        '=============   Update 1396/02/10
        If UD11 < "1396/02/10" Then
            ' The SQL run here is whatever text the txt_DigitToPersianWord control on frm_ST_Load
            ' holds when this runs.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_DigitToPersianWord.Text, True, "")

        End If


        '=============   Update 1396/02/20
        If UD11 < "1396/02/20" Then
            ' Del_Filde is run on PR_VOIP_Name ahead of a Create Proc of the same name, which SQL
            ' Server rejects while a procedure with that name exists.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Del_Filde PR_VOIP_Name", True, "")
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Create Proc PR_VOIP_Name as select 55 as [Test] ", True, "")
            ' Runs the SQL held in the txt_V_Dashboard_F control of frm_ST_Load.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_V_Dashboard_F.Text, True, "")

        End If


        '=============   Update 1396/03/10
        If UD11 < "1396/03/10" Then
            ' Runs the SQL in the txt_PR_VOIP_Name control, which is applied after the
            ' single-column PR_VOIP_Name procedure made in the 1396/02/20 block.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_VOIP_Name.Text, True, "")
        End If


        '=============   Update 1396/04/10
        If UD11 < "1396/04/10" Then
            ' Makes Code_F_Dore nullable in F_Naghd, so its rows may leave the period empty.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Alter Table F_Naghd Alter Column Code_F_Dore Int Null", True, "")
        End If


        '=============   Update 1396/07/10
        If UD11 < "1396/07/10" Then
            ' Exposes the SUB_Child rows of one Noe_SC kind under the V_F_Vahed column names, with
            ' Code_F_Dore fixed at 0 and BGN fixed at 1.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Create View V_F_Vahed as SELECT Code_SC as [Code_F_Vahed] ,Name_SC as [Vahed_F_Kala] ,0 as [Code_F_Dore] ,1 as [BGN] FROM SUB_Child Where Noe_SC = 154", True, "")
        End If


        '=============   Update 1396/07/20
        If UD11 < "1396/07/20" Then
            ' A SELECT with no FROM returns exactly one row, so this view always yields one row of
            ' NULLs with Code_F_Dore 0.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Create View V_F_Vahed_K as Select Null as [Code_KVH],Null as [Code_F_Kala],Null as Name_VH ,Null as [Code_F_Vahed],Null as [Num_KVH],Null as [Zarib],Null as [Tolerans],Null as [BGN], 0 as Code_F_Dore", True, "")

            ' Get_A_Mojody asks another database's A_Mojody only when @Code_Dore is 96. For any
            ' other period, such as 97, @MJ stays NULL and isnull turns it into 0.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Create FUNCTION [dbo].[Get_A_Mojody](@Code_K Int,@Code_AN Int,@Code_F int,@Date_F varchar(10),@Code_Dore int) RETURNS real AS BEGIN  declare @MJ Real if @Code_Dore = 96 begin Select @MJ =RENBEBEX_Maly_1_96.dbo.A_Mojody(@Code_K ,@Code_AN ,@Code_F ,@Date_F) end Set @MJ = isnull(@MJ,0) Return @MJ END ", True, "")
        End If

        '=============   Update 1396/09/20
        If UD11 < "1396/09/20" Then
            ' PR_Chart_Bar groups a contact's V_Hesab rows by Date_S, giving one BED total per
            ' date in date order.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Create Proc [dbo].[PR_Chart_Bar] (@Code_Contacts int) as Select SUM(BED) as C1,Date_S as C2 From V_Hesab Where Code_Contacts = @Code_Contacts Group By Date_S Order By Date_S", True, "")
        End If

        '=============   Update 1397/01/10
        If UD11 < "1397/01/10" Then
            ' Runs the SQL in the txt_Get_A_Price control; Get_A_Price_DTL in a later block calls
            ' dbo.Get_A_Price.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_Get_A_Price.Text, True, "")
        End If

        '=============   Update 1397/01/11
        If UD11 < "1397/01/11" Then
            ' The new contact columns default to an empty string, so existing C_Contacts rows
            ' satisfy NOT NULL.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Alter Table C_Contacts Add Code_Meli varchar(10) Not Null Default(''),Code_Sabt varchar(10) Not Null Default(''),Code_Eghtasad  varchar(10) Not Null Default('')", True, "")

            ' TM_F_Hesab takes the same five columns that the V_F_Hesab view below exposes.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "CREATE TABLE dbo.TM_F_Hesab(Code_F_Hesab int NOT NULL,	SN_F_Hesab nvarchar(50) NOT NULL,	Name_F_Hesab nvarchar(50) NOT NULL,	Code_F_Dore int NOT NULL,	BGN tinyint NOT NULL) ON [PRIMARY]", True, "")
            ' V_F_Hesab maps bank rows from another database's K_HBank into the F_Hesab column
            ' names, with every row tagged as period 97 and BGN 1.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "CREATE View [dbo].[V_F_Hesab] as Select Code_HB as Code_F_Hesab,Num_HB as SN_F_Hesab,Shobe_HB as Name_F_Hesab,97 as [Code_F_Dore],1 as [BGN] from RENBEBEX_Maly_1_97.dbo.K_HBank", True, "")

            ' Runs the SQL in the txt_PR_First_OLTP control of frm_ST_Load.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_First_OLTP.Text, True, "")

            '.......................................................................
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "ALter Table F_Naghd Add VR_Peygiri varchar(10) ,VR_Erja varchar(10),VR_Code_Hesab int,VR_Date Char(10)", True, "")
            ' Code_F_Sandogh becomes nullable in F_Naghd, next to the VR_ columns just added.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "ALter Table F_Naghd Alter Column Code_F_Sandogh Int Null", True, "")
            ' CH_IS is changed to tinyint NOT NULL, the same type the later F_N_Pardakht table
            ' uses for its CH_IS column.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Alter Table F_Naghd Alter Column CH_IS Tinyint Not Null", True, "")
            ' Returns a text value: a fixed Persian label followed by the balance from the other
            ' database's A_Mojody. The call passes 0 for the two middle codes and '9999/12/29' as
            ' the date. A NULL balance is shown as 0 through isnull, and ltrim turns the number
            ' into text.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Create FUNCTION [dbo].[Get_A_Mojody_List](@Code_K Int,@Code_AN Int) RETURNS Varchar(1000) AS BEGIN declare @MJ bigint  Select @MJ =RENBEBEX_Maly_1_97.dbo.A_Mojody(@Code_K ,0,0 ,'9999/12/29') Declare @Result Varchar(1000) Set @Result = 'موجودی حسابداری: ' + ltrim(isnull(@MJ,0)) Return @Result END ", True, "")
        End If

        '=============   Update 1397/02/22
        If UD11 < "1397/02/22" Then
            ' For one F_Faktor_DTL row, a correlated subquery finds its invoice and contact and
            ' calls dbo.Get_A_Price with the item, the contact's Noe_Price and the invoice date.
            ' If no detail row has the given key, @Price stays NULL and NULL is returned.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Create FUNCTION [dbo].[Get_A_Price_DTL](@Code_F_Faktor_DTL BigInt) RETURNS bigInt AS BEGIN  Declare @Price bigint Select @Price  = (Select dbo.Get_A_Price(Code_F_Kala,Noe_Price,Date_F_Faktor) From F_Faktor F Inner Join C_Contacts C On F.Code_Contacts = C.Code_Contacts Where F.Code_F_Faktor =  F_Faktor_DTL.Code_F_Faktor) From F_Faktor_DTL Where Code_F_Faktor_DTL = @Code_F_Faktor_DTL Return @Price END", True, "")
        End If

        '=============   Update 1397/04/20
        If UD11 < "1397/04/20" Then
            ' Both new F_Faktor columns default to 0, so existing invoices carry no price
            ' increase.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "ALter Table F_Faktor Add Afzayesh_Price Money Not Null default(0),Afzayesh_Darsad real Not Null default(0)", True, "")
        End If

        '=============   Update 1397/05/01
        If UD11 < "1397/05/01" Then
            ' F_N_Pardakht is created first, and each constraint follows in its own command, since
            ' every ALTER needs the table to exist.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Create Table F_N_Pardakht (Code_F_Pardakht  Int Not Null ,Date_F_Pardakht  Char(10) Not Null ,SN_F_Pardakht  VarChar(12) Not Null ,Code_Contacts  Int Not Null ,Tavasot  VarChar(50) Not Null ,Code_F_Faktor  Int Null ,Code_K_Khadamat  Int Null ,BGM  TinyInt Not Null ,Price_F_Pardakht  Money Not Null ,Matn_F_Pardakht  VarChar(200) Not Null ,Code_F_Dore  Int Null ,Code_F_Sandogh  Int Not Null ,CH_IS  TinyInt Not Null ,CH_Code  VarChar(10) Null ,CH_Sarresid  Char(10) Null ,Level_U  TinyInt Not Null ,BGN  TinyInt Not Null ,Code_User  Int Not Null ,Code_Shobe  Int Not Null ,Date_Update  DateTime Not Null ,Save_Setting  VarChar(50) Not Null )", True, "")
            ' The clustered primary key is on Code_F_Pardakht.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "ALTER TABLE F_N_Pardakht ADD CONSTRAINT PK_F_N_Pardakht PRIMARY KEY CLUSTERED (Code_F_Pardakht) ON [PRIMARY]", True, "")
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "ALTER TABLE F_N_Pardakht ADD CONSTRAINT FK_F_N_Pardakht_Contacts_Contacts FOREIGN KEY (Code_Contacts) REFERENCES C_Contacts (Code_Contacts) ON UPDATE  NO ACTION ON DELETE  NO ACTION ", True, "")
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "ALTER TABLE F_N_Pardakht ADD CONSTRAINT FK_F_N_Pardakht_F_Faktor_F_Faktor FOREIGN KEY (Code_F_Faktor) REFERENCES F_Faktor (Code_F_Faktor) ON UPDATE  NO ACTION ON DELETE  NO ACTION ", True, "")
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "ALTER TABLE F_N_Pardakht ADD CONSTRAINT FK_F_N_Pardakht_K_Khadamat_K_Khadamat FOREIGN KEY (Code_K_Khadamat) REFERENCES K_Khadamat (Code_K_Khadamat) ON UPDATE  NO ACTION ON DELETE  NO ACTION ", True, "")
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "ALTER TABLE F_N_Pardakht ADD CONSTRAINT FK_F_N_Pardakht_F_Dore_F_Dore FOREIGN KEY (Code_F_Dore) REFERENCES F_Dore (Code_F_Dore) ON UPDATE  NO ACTION ON DELETE  NO ACTION ", True, "")
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "ALTER TABLE F_N_Pardakht ADD CONSTRAINT FK_F_N_Pardakht_User_User FOREIGN KEY (Code_User) REFERENCES S_User_SEtting (Code_User) ON UPDATE  NO ACTION ON DELETE  NO ACTION ", True, "")
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "ALTER TABLE F_N_Pardakht ADD CONSTRAINT FK_F_N_Pardakht_Shobe_Shobe FOREIGN KEY (Code_Shobe) REFERENCES S_Shobe (Code_Shobe) ON UPDATE  NO ACTION ON DELETE  NO ACTION ", True, "")

        End If

        '=============   Update 1397/05/21
        If UD11 < "1397/05/21" Then
            ' Noe_C defaults to 0 for existing S_Costume_MSH rows.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Alter Table S_Costume_MSH Add Noe_C tinyint Not Null Default(0)", True, "")

        End If

        '-----------------*******************************
        D = "1397/05/21"
        ' D must equal the date of the last block above. A new block dated after D would run on
        ' every start, because UPD11 is only ever raised to D.
        Date_Update = D

        '------------------------------------------------------------------------------------------------------ :
        L = Replace(My.Application.Info.Version.ToString, ".", "")
        ' Val reads the leading digits of the stored version. Non-numeric text gives 0, which is
        ' less than L, so the stored version is then overwritten. A stored version above the
        ' program's asks Yes/No, and any answer other than Yes ends the application at once.
        If Val(UV12) > L Then
            ' ------------------------------------------------------------------------------------------------------ :
            If MdlsPoblic.E_Error.MDL_MsgBox("نسخه نرم افزار شما قديمي تر از بانك اطلاعاتي شماست آيا ادامه مي دهيد؟", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Msgbox_Yes_No, "اخطار نسخه نرم افزار", RALVELIN.Error.RALVELIN_Error.Noe_Button.Msgbox_Def_Btn) <> MsgBoxResult.Yes Then End
        ElseIf Val(UV12) < L Then

            ' When the database holds an older version, the running version L is stored encrypted.
            ' When the two are equal, nothing is written.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Update S_Setting Set Date_Set = GETDATE(),UPV12 = '" & MdlsPoblic.E_Public.Mdl_EncryptStr(L, Update_Enc) & "' ", True, "")
        End If


        '------------------------------------------------------------------------------------------------------ :
        If UD11 < D Then
            ' Stamps UPD11 with D, encrypted, only when the stored date is older. This is what
            ' lets the next start skip every block already applied.
            MdlsPoblic.E_Data.Sql_Command(frm_ST_Load, "Update S_Setting Set UPD11 ='" & MdlsPoblic.E_Public.Mdl_EncryptStr(D, Update_Enc) & "' ", True, "")
        End If

        ' The only Return in the function, so a caller never receives False from it.
        Return True
    End Function

End Module
