' Brings an existing SQL Server database up to the schema the running program expects and records
' how far it has been brought. Mdl_Setting_Update_Master reads an encrypted update stamp and
' version from the Setting table and decrypts both with Update_Enc. It then runs, in source order,
' every guarded block whose threshold sorts after the stamp; each block issues DDL and data fixes
' through the RALVELIN_Data helpers. Some blocks use SQL text held in controls on frm_ST_Load. At
' the end it compares the stored program version with the running one and writes the new stamp and
' version back, both encrypted.
Imports RALVELIN.Data.Databank
Imports RALVELIN.Tools.Encryption
Imports System.Windows.Forms
Imports Amval.MdlsPoblic
''' <summary>
''' این محل تغییرات در نسخ بعدی برنامه تغییرات در بانک اطلاعاتی و استفاده در سراسر برنامه نوشته میشود
''' این اطلاعات در جدول تنظیمات درج می شود
''' </summary>
''' <remarks></remarks>
Module Mdls_Update

    ''' <summary>
    ''' برای انکریپت شدن 
    ''' </summary>
    ''' <remarks></remarks>
    Public Update_Enc As String = "UPDATE_ENCRYPTION_KEY"
    ''' <summary>
    ''' تاریخی که آخرین تغییرات در نرم افزار یا ساختار اطلاعاتی داده شده باشد
    ''' </summary>
    ''' <remarks></remarks>
    Public Update_Date As String = "1399/05/10"
    ''' <summary>
    ''' Runs from the oldest schema change to the newest, so a database at any stamp gets every
    ''' later change in order. The stamp is written only at the very end, so if the run stops
    ''' partway, the same blocks run again on the next call. Returns True on every path that reaches
    ''' the end; answering anything but Yes to the version prompt terminates the process instead.
    ''' </summary>
    Public Function Mdl_Setting_Update_Master() As Boolean
        Dim Date_Set_S As String = "1391/01/01"
        Dim Version_Set As String = "1000000000"
        ' One query reads both the encrypted update stamp (UPD11) and the encrypted version
        ' (UPV12). The stamp is the return value; Version_Set is passed in next to it and is
        ' decrypted below as the stored version.
        Date_Set_S = RALVELIN_Data.Find_Dual_Data(frm_ST_Load, "Select UPD11,UPV12 From Setting", Version_Set, Nothing, Nothing, Nothing, Nothing)
        ' A VB string compared with Nothing is also equal when it is empty, so both a missing row
        ' and an empty stamp take this branch.
        If Date_Set_S = Nothing Then
            ' The values are positional, so this list must match the column count and order of
            ' Setting at the moment it runs. Later blocks append columns to Setting, most of them
            ' with defaults.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Insert into Setting Values (1,'','','',GETDATE(),'',0,0,0,0,'',0,'','',null )", True, "", Nothing)
        End If
        ' From here on, the plain stamp is compared with fixed-width "yyyy/mm/dd" literals as
        ' strings. Each part is zero-padded, so character order matches calendar order. An
        ' unpadded month would break this: "/9/" sorts after "/10/" because '9' is greater than
        ' '1'.
        Date_Set_S = RALVELIN_Public.Mdl_DecryptStr(Date_Set_S, Update_Enc)
        Version_Set = RALVELIN_Public.Mdl_DecryptStr(Version_Set, Update_Enc)

        ' Every block is guarded only by "stamp < threshold", so the thresholds must rise in
        ' source order for dependent blocks to run after the ones they rely on.
        If Date_Set_S < "1391/07/08" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table A_Tahvil_Dtl Drop Column Num_Amval", True, "", Nothing)

            ' SQL Server refuses to add this unique constraint while AT_Amval already holds
            ' duplicate Pelak values. A later block drops IX_AT_Amval again.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.AT_Amval ADD CONSTRAINT IX_AT_Amval UNIQUE NONCLUSTERED (Pelak) WITH( STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY];ALTER TABLE dbo.AT_Amval SET (LOCK_ESCALATION = TABLE)", True, "", Nothing)
        End If

        If Date_Set_S < "1391/07/10" Then
            ' Every row is filled before the column becomes NOT NULL, because the ALTER fails
            ' while any NULL remains. The rename that follows keeps the value 1 under the new
            ' column name.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update AT_Amval Set Country = 1 ", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Amval Alter Column Country int Not Null ", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "EXEC sp_rename 'AT_Amval.Country', Price_ES, 'COLUMN'", True, "", Nothing)
            ' The new columns arrive nullable, are filled with 1, and only Code_AT_Vaziat is then
            ' tightened to NOT NULL. Omr_Amval stays nullable.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Amval Add Omr_Amval tinyint,Code_AT_Vaziat smallint", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update AT_Amval Set Omr_Amval = 1 ,Code_AT_Vaziat = 1", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Amval Alter Column Code_AT_Vaziat smallint Not Null", True, "", Nothing)
            ' The lookup table gets a primary key on the code and a unique key on the name, so two
            ' status rows can share neither.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[AT_Vaziat]([Code_AT_Vaziat] [smallint] NOT NULL,[Name_AT_Vaziat] [varchar](50) NOT NULL, CONSTRAINT [PK_AT_Vaziat] PRIMARY KEY CLUSTERED ([Code_AT_Vaziat] ASC) ON [PRIMARY], CONSTRAINT [IX_AT_Vaziat] UNIQUE NONCLUSTERED ([Name_AT_Vaziat] ASC) ON [PRIMARY]) ON [PRIMARY]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Insert into AT_Vaziat Values(1,'کالای جدید')", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Insert into AT_Vaziat Values(2,'کالای استوک')", True, "", Nothing)
            ' WITH CHECK validates existing rows. It succeeds because every AT_Amval row was set
            ' to 1 above and the row with code 1 was inserted just before.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[AT_Amval]  WITH CHECK ADD  CONSTRAINT [FK_AT_Amval_AT_Vaziat] FOREIGN KEY([Code_AT_Vaziat]) REFERENCES [dbo].[AT_Vaziat] ([Code_AT_Vaziat]) ;ALTER TABLE [dbo].[AT_Amval] CHECK CONSTRAINT [FK_AT_Amval_AT_Vaziat]", True, "", Nothing)

        End If
        If Date_Set_S < "1391/08/20" Then
            ' WITH CHECK makes this fail if any A_Tahvil_Dtl row names a Code_Tahvil missing from
            ' A_Tahvil. ON UPDATE CASCADE carries a changed header code into its detail rows.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Tahvil_Dtl]  WITH CHECK ADD  CONSTRAINT [FK_A_Tahvil_Dtl_A_Tahvil] FOREIGN KEY([Code_Tahvil])" & _
                                            "REFERENCES [dbo].[A_Tahvil] ([Code_Tahvil]) ON UPDATE CASCADE; ALTER TABLE [dbo].[A_Tahvil_Dtl] CHECK CONSTRAINT [FK_A_Tahvil_Dtl_A_Tahvil]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Tahvil_Dtl]  WITH CHECK ADD  CONSTRAINT [FK_A_Tahvil_Dtl_AT_Amval] FOREIGN KEY([Code_Amval]) REFERENCES [dbo].[AT_Amval] ([Code_Amval]) ;ALTER TABLE [dbo].[A_Tahvil_Dtl] CHECK CONSTRAINT [FK_A_Tahvil_Dtl_AT_Amval]", True, "", Nothing)
            ' Every column of the transfer header is NOT NULL here. A later block relaxes the two
            ' personnel columns to allow NULL.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[A_Enteghal]([Code_Enteghal] [int] NOT NULL,[Date_Enteghal] [varchar](10) NOT NULL,[SN_Enteghal] [int] NOT NULL," & _
                                                "	[Code_AT_Hazine] [smallint] NOT NULL,[Code_Personel_V] [smallint] NOT NULL,[Sharh_Enteghal] [varchar](100) NOT NULL,[Code_Personel] [smallint] NOT NULL,[Code_AT_Makan] [int] NOT NULL,[Matn_Enteghal] [varchar](100) NOT NULL," & _
                                                "[Level_U] [tinyint] NOT NULL,[Code_User] [int] NOT NULL,[Date_Update] [smalldatetime] NOT NULL,[BGN] [tinyint] NOT NULL, CONSTRAINT [PK_A_Enteghal] PRIMARY KEY CLUSTERED ([Code_Enteghal] ASC) ON [PRIMARY]) ON [PRIMARY]", True, "", Nothing)
            ' This reference to AT_Hazine is dropped again in the block that moves cost codes into
            ' SUB_Child.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Enteghal]  WITH CHECK ADD  CONSTRAINT [FK_A_Enteghal_AT_Hazine] FOREIGN KEY([Code_AT_Hazine]) REFERENCES [dbo].[AT_Hazine] ([Code_AT_Hazine])ON UPDATE CASCADE;ALTER TABLE [dbo].[A_Enteghal] CHECK CONSTRAINT [FK_A_Enteghal_AT_Hazine]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Enteghal]  WITH CHECK ADD  CONSTRAINT [FK_A_Enteghal_AT_Makan] FOREIGN KEY([Code_AT_Makan]) REFERENCES [dbo].[AT_Makan] ([Code_AT_Makan]) ON UPDATE CASCADE ;ALTER TABLE [dbo].[A_Enteghal] CHECK CONSTRAINT [FK_A_Enteghal_AT_Makan]", True, "", Nothing)
            ' A_Enteghal references AT_Personel twice, through Code_Personel_V and through
            ' Code_Personel. Each column needs its own constraint name.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Enteghal]  WITH CHECK ADD  CONSTRAINT [FK_A_Enteghal_AT_Personel_V] FOREIGN KEY([Code_Personel_V]) REFERENCES [dbo].[AT_Personel] ([Code_Personel]) ON UPDATE CASCADE ;ALTER TABLE [dbo].[A_Enteghal] CHECK CONSTRAINT [FK_A_Enteghal_AT_Personel_V]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Enteghal]  WITH CHECK ADD  CONSTRAINT [FK_A_Enteghal_AT_Personel] FOREIGN KEY([Code_Personel]) " & _
                                            "REFERENCES [dbo].[AT_Personel] ([Code_Personel]) ;ALTER TABLE [dbo].[A_Enteghal] CHECK CONSTRAINT [FK_A_Enteghal_AT_Personel]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Enteghal]  WITH CHECK ADD  CONSTRAINT [FK_A_Enteghal_User_Setting] FOREIGN KEY([Code_User]) " & _
                               "REFERENCES [dbo].[User_Setting] ([Code_User]);ALTER TABLE [dbo].[A_Enteghal] CHECK CONSTRAINT [FK_A_Enteghal_User_Setting]", True, "", Nothing)
            ' ID_THE is an identity key. GID_TH and GID_THE are nullable, so a transfer line may
            ' point at a handover line, at another transfer line, or at neither.
            RALVELIN_Data.Sql_Command(frm_ST_Load, " CREATE TABLE [dbo].[A_Enteghal_Dtl]([ID_THE] [int] IDENTITY(1,1) NOT NULL,[Code_Enteghal] [int] NOT NULL,[GID_TH] [int] NULL," &
                                                    "[GID_THE] [int] NULL,[SN1] [varchar](15) NOT NULL,[SN2] [varchar](50) NOT NULL,CONSTRAINT [PK_A_Enteghal_Dtl] PRIMARY KEY CLUSTERED ([ID_THE] ASC) ON [PRIMARY]) ON [PRIMARY]", True, "", Nothing)
            ' The header table is created above before this detail key is added, because a foreign
            ' key needs its target table to exist.
            RALVELIN_Data.Sql_Command(frm_ST_Load, " ALTER TABLE [dbo].[A_Enteghal_Dtl]  WITH CHECK ADD  CONSTRAINT [FK_A_Enteghal_Dtl_A_Enteghal] FOREIGN KEY([Code_Enteghal])" &
                                                 "REFERENCES [dbo].[A_Enteghal] ([Code_Enteghal]) ON UPDATE CASCADE; ALTER TABLE [dbo].[A_Enteghal_Dtl] CHECK CONSTRAINT [FK_A_Enteghal_Dtl_A_Enteghal]", True, "", Nothing)
            ' This self-reference lets one transfer line point at an earlier transfer line of the
            ' same table through GID_THE.
            RALVELIN_Data.Sql_Command(frm_ST_Load, " ALTER TABLE [dbo].[A_Enteghal_Dtl]  WITH CHECK ADD  CONSTRAINT [FK_A_Enteghal_Dtl_A_Enteghal_Dtl] FOREIGN KEY([GID_THE]) " &
                                           "REFERENCES [dbo].[A_Enteghal_Dtl] ([ID_THE]) ;ALTER TABLE [dbo].[A_Enteghal_Dtl] CHECK CONSTRAINT [FK_A_Enteghal_Dtl_A_Enteghal_Dtl]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, " ALTER TABLE [dbo].[A_Enteghal_Dtl]  WITH CHECK ADD  CONSTRAINT [FK_A_Enteghal_Dtl_A_Tahvil_Dtl] FOREIGN KEY([GID_TH]) " &
                                          "REFERENCES [dbo].[A_Tahvil_Dtl] ([ID_TH]) ;ALTER TABLE [dbo].[A_Enteghal_Dtl] CHECK CONSTRAINT [FK_A_Enteghal_Dtl_A_Tahvil_Dtl]", True, "", Nothing)

        End If

        If Date_Set_S < "1391/10/21" Then

            ' Each statement in this block drops its foreign key only if sysobjects lists it, and
            ' then recreates it with the wanted cascade options. Constraint options cannot be
            ' altered in place, so drop-and-add is the only way to change them. Only the DROP is
            ' inside the IF; the ADD always runs.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "IF  EXISTS (SELECT * FROM dbo.sysobjects WHERE id = OBJECT_ID(N'[dbo].[FK_AT_Amval_Dtl_AT_Amval]') AND type = 'F') ALTER TABLE [dbo].[AT_Amval_Dtl] DROP CONSTRAINT [FK_AT_Amval_Dtl_AT_Amval] ALTER TABLE [dbo].[AT_Amval_Dtl]  WITH CHECK ADD  CONSTRAINT [FK_AT_Amval_Dtl_AT_Amval] FOREIGN KEY([Code_Amval]) REFERENCES [dbo].[AT_Amval] ([Code_Amval])ON UPDATE CASCADE ON DELETE CASCADE; ALTER TABLE [dbo].[AT_Amval_Dtl] CHECK CONSTRAINT [FK_AT_Amval_Dtl_AT_Amval]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "IF  EXISTS (SELECT * FROM dbo.sysobjects WHERE id = OBJECT_ID(N'[dbo].[FK_AT_Amval_Dtl_AT_Vahed]') AND type = 'F') ALTER TABLE [dbo].[AT_Amval_Dtl] DROP CONSTRAINT [FK_AT_Amval_Dtl_AT_Vahed];ALTER TABLE [dbo].[AT_Amval_Dtl]  WITH CHECK ADD  CONSTRAINT [FK_AT_Amval_Dtl_AT_Vahed] FOREIGN KEY([Code_AT_Vahed]) REFERENCES [dbo].[AT_Vahed] ([Code_AT_Vahed]); ALTER TABLE [dbo].[AT_Amval_Dtl] CHECK CONSTRAINT [FK_AT_Amval_Dtl_AT_Vahed]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "IF  EXISTS (SELECT * FROM dbo.sysobjects WHERE id = OBJECT_ID(N'[dbo].[FK_A_Tahvil_Dtl_A_Tahvil]') AND type = 'F') ALTER TABLE [dbo].[A_Tahvil_Dtl] DROP CONSTRAINT [FK_A_Tahvil_Dtl_A_Tahvil] ;ALTER TABLE [dbo].[A_Tahvil_Dtl]  WITH CHECK ADD  CONSTRAINT [FK_A_Tahvil_Dtl_A_Tahvil] FOREIGN KEY([Code_Tahvil]) REFERENCES [dbo].[A_Tahvil] ([Code_Tahvil]) ON UPDATE CASCADE ALTER TABLE [dbo].[A_Tahvil_Dtl] CHECK CONSTRAINT [FK_A_Tahvil_Dtl_A_Tahvil]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "IF  EXISTS (SELECT * FROM dbo.sysobjects WHERE id = OBJECT_ID(N'[dbo].[FK_A_Tahvil_Dtl_AT_Amval]') AND type = 'F') ALTER TABLE [dbo].[A_Tahvil_Dtl] DROP CONSTRAINT [FK_A_Tahvil_Dtl_AT_Amval]; ALTER TABLE [dbo].[A_Tahvil_Dtl]  WITH CHECK ADD  CONSTRAINT [FK_A_Tahvil_Dtl_AT_Amval] FOREIGN KEY([Code_Amval]) REFERENCES [dbo].[AT_Amval] ([Code_Amval]) ;ALTER TABLE [dbo].[A_Tahvil_Dtl] CHECK CONSTRAINT [FK_A_Tahvil_Dtl_AT_Amval]", True, "", Nothing)
            Dim SV As String = RALVELIN_Public.Mdl_EncryptStr(Replace(My.Application.Info.Version.ToString, ".", ""), Update_Enc)
            ' The WHERE clause is absent, so every Setting row receives the same encrypted
            ' version.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update Setting Set UPV12 ='" & SV & "'", True, "", Nothing)

        End If

        If Date_Set_S < "1392/11/21" Then
            ' AT_Anbar gets both a code key and a unique name, like the other lookup tables in
            ' this module.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[AT_Anbar]( [Code_Anbar] [smallint] NOT NULL," &
                                            " [Name_Anbar] [varchar](50) NOT NULL, [ACC_M] [varchar](30) NOT NULL, [ACC_E] [varchar](30) NOT NULL," &
                                            " [ACC_A] [varchar](30) NOT NULL, [ACC_T] [varchar](30) NOT NULL, [ACC_F] [varchar](30) NOT NULL," &
                                            " [Code_User] [int] NOT NULL, [Date_Update] [smalldatetime] NOT NULL, [BGN] [tinyint] NOT NULL," &
                                            " CONSTRAINT [PK_AT_Anbar] PRIMARY KEY CLUSTERED ([Code_Anbar] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, " &
                                            "IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY], CONSTRAINT [IX_AT_Anbar] UNIQUE NONCLUSTERED (" &
                                            "[Name_Anbar] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[AT_Anbar]  WITH CHECK ADD  CONSTRAINT [FK_AT_Anbar_User_Setting] FOREIGN KEY([Code_User])" &
                                                "REFERENCES [dbo].[User_Setting] ([Code_User])ON UPDATE CASCADE ALTER TABLE [dbo].[AT_Anbar] CHECK CONSTRAINT [FK_AT_Anbar_User_Setting]", True, "", Nothing)
            ' SUB_Child merges several small lookup tables into one, told apart by Noe_SC. ID_SC
            ' is the single key that the converted foreign keys below point at.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[SUB_Child]([ID_SC] [int] NOT NULL,[Code_SC] [smallint] NOT NULL,[Noe_SC] [tinyint] NOT NULL,[Name_SC] [varchar](50) NOT NULL,[xID] [int] NULL," &
                                              "CONSTRAINT [PK_SUB_Child] PRIMARY KEY CLUSTERED ([ID_SC] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]", True, "", Nothing)
            ' The check ties ID_SC to its parts by string concatenation, so ID_SC reads as the
            ' type prefix followed by the code. For example, Noe_SC 100 and Code_SC 7 give '100' +
            ' '7' = '1007', so ID_SC must be 1007.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[SUB_Child]  WITH CHECK ADD  CONSTRAINT [CK_SUB_Child] CHECK  (([ID_SC]=(ltrim([Noe_SC])+ltrim([Code_SC])))) ALTER TABLE [dbo].[SUB_Child] CHECK CONSTRAINT [CK_SUB_Child]", True, "", Nothing)
            ' Copies each unit row under type 100. For example, unit code 7 becomes ID_SC '1007',
            ' converted to int, with Code_SC 7 and Noe_SC 100, so it satisfies the check above.
            ' Statuses use prefix 101 and cost codes prefix 102.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "INSERT INTO SUB_Child(ID_SC,Code_SC,Noe_SC,Name_SC) select '100' + LTRIM(Code_AT_Vahed),Code_AT_Vahed,100,Name_AT_Vahed from AT_Vahed", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "INSERT INTO SUB_Child(ID_SC,Code_SC,Noe_SC,Name_SC) select '101' + LTRIM(Code_AT_Vaziat),Code_AT_Vaziat,101,Name_AT_Vaziat from AT_Vaziat", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "INSERT INTO SUB_Child(ID_SC,Code_SC,Noe_SC,Name_SC) select '102' + LTRIM(Code_AT_Hazine),Code_AT_Hazine,102,Name_AT_Hazine from AT_Hazine", True, "", Nothing)
            ' Both foreign keys to AT_Vahed must go first, because SQL Server will not drop a
            ' table that is still referenced.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.AT_Kala	DROP CONSTRAINT FK_AT_Kala_AT_Vahed", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.AT_Amval_Dtl	DROP CONSTRAINT FK_AT_Amval_Dtl_AT_Vahed", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "DROP TABLE [dbo].[AT_Vahed]", True, "", Nothing)
            ' The columns become int first, so they hold the prefixed codes and match ID_SC, which
            ' the foreign key needs.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Kala Alter Column Code_AT_Vahed int Not Null", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Amval_Dtl Alter Column Code_AT_Vahed int Not Null", True, "", Nothing)
            ' The string '100' + ltrim(code) is converted back into the int column. Unit 7 becomes
            ' 1007, which is exactly the ID_SC that the copy above created for it, so the foreign
            ' key added next validates.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update AT_Kala Set Code_AT_Vahed = '100' + ltrim(Code_AT_Vahed)", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update AT_Amval_Dtl Set Code_AT_Vahed = '100' + ltrim(Code_AT_Vahed)", True, "", Nothing)
            ' This is added only after every Code_AT_Vahed value has been rewritten, since a
            ' foreign key added with the default check rejects any unmatched row.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.AT_Kala ADD CONSTRAINT FK_AT_Kala_SUB_Child FOREIGN KEY (Code_AT_Vahed) REFERENCES dbo.SUB_Child(ID_SC) ", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.AT_Kala SET (LOCK_ESCALATION = TABLE)", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.AT_Amval_Dtl ADD CONSTRAINT FK_AT_Amval_Dtl_SUB_Child FOREIGN KEY (Code_AT_Vahed) REFERENCES dbo.SUB_Child(ID_SC)", True, "", Nothing)
            ' Cost codes follow the same sequence with prefix '102': drop the key to AT_Hazine,
            ' widen to int, rewrite, then point at SUB_Child.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.A_Enteghal DROP CONSTRAINT FK_A_Enteghal_AT_Hazine", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table A_Enteghal Alter Column Code_AT_Hazine int Not Null", True, "", Nothing)
            ' Cost code 3 becomes 1023, matching the SUB_Child row copied from AT_Hazine with
            ' Noe_SC 102.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update A_Enteghal Set Code_AT_Hazine = '102' + ltrim(Code_AT_Hazine)", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.A_Enteghal ADD CONSTRAINT FK_A_Enteghal_SUB_Child_Hazine FOREIGN KEY (Code_AT_Hazine) REFERENCES dbo.SUB_Child(ID_SC) ", True, "", Nothing)
            ' A_Tahvil goes through the same drop, widen, rewrite and re-key steps as A_Enteghal
            ' above.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.A_Tahvil DROP CONSTRAINT FK_A_Tahvil_AT_Hazine", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table A_Tahvil Alter Column Code_AT_Hazine int Not Null", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update A_Tahvil Set Code_AT_Hazine = '102' + ltrim(Code_AT_Hazine)", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.A_Tahvil ADD CONSTRAINT FK_A_Tahvil_SUB_Child_Hazine FOREIGN KEY (Code_AT_Hazine) REFERENCES dbo.SUB_Child(ID_SC) ", True, "", Nothing)

            ' AT_Hazine can only be dropped now that both referencing keys on A_Enteghal and
            ' A_Tahvil are gone.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "DROP TABLE [dbo].[AT_Hazine]", True, "", Nothing)

            ' Returns Name_SC for a full ID_SC, such as 1007, not for a bare code. It returns NULL
            ' when no row matches.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Create FUNCTION [dbo].[Get_Child] (@Code_SC int)  RETURNS varchar(50) AS BEGIN Declare @Ret varchar(50) Select @Ret = Name_SC From SUB_Child Where ID_SC = @Code_SC Return (@Ret) END", True, "", Nothing)
            ' Both personnel columns start nullable, because the table already has rows.
            ' Code_Shobe is filled and tightened further down, while Code_ACC is only filled.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Personel Add Code_Shobe smallint Null", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Personel Add Code_ACC Varchar(25) Null", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[AT_Shobe]([Code_Shobe] [smallint] NOT NULL,[Name_Shobe] [varchar](50) NOT NULL," &
                                            "[ACC_M] [varchar](30) NOT NULL,[ACC_E] [varchar](30) NOT NULL,[ACC_A] [varchar](30) NOT NULL,[ACC_T] [varchar](30) NOT NULL," &
                                            "	[ACC_F] [varchar](30) NOT NULL,	[Code_User] [int] NOT NULL,	[Date_Update] [smalldatetime] NOT NULL,	[BGN] [tinyint] NOT NULL," &
                                            " CONSTRAINT [PK_AT_Shobe] PRIMARY KEY CLUSTERED ([Code_Shobe] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, " &
                                            "IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY], CONSTRAINT [IX_AT_Shobe] UNIQUE NONCLUSTERED ([Name_Shobe] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, " &
                                            "IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]", True, "", Nothing)

            ' This foreign key is enforced on later inserts, so the default branch row below needs
            ' user 100 to exist in User_Setting.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[AT_Shobe]  WITH CHECK ADD  CONSTRAINT [FK_AT_Shobe_User_Setting] FOREIGN KEY([Code_User])" &
                                                "REFERENCES [dbo].[User_Setting] ([Code_User])ON UPDATE CASCADE", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[AT_Shobe] CHECK CONSTRAINT [FK_AT_Shobe_User_Setting]", True, "", Nothing)

            ' The default branch gets code 100 so that every existing person can be assigned to it
            ' before the foreign key and the NOT NULL constraint are applied.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "INSERT INTO AT_Shobe (Code_Shobe,Name_Shobe,ACC_M,ACC_E,ACC_A,ACC_T,ACC_F,Code_User,Date_Update,BGN)" &
                                              "values (100,'دفتر مرکزی','','','','','',100,GETDATE(),1)", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update AT_Personel Set Code_Shobe =100,Code_ACC = ''", True, "", Nothing)

            ' The order is fill, then add the key, then disallow NULL. The key validates against
            ' the code 100 row, and NOT NULL succeeds because no row is left empty.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.AT_Personel ADD CONSTRAINT FK_AT_Personel_AT_Shobe FOREIGN KEY (Code_Shobe) REFERENCES dbo.AT_Shobe ( Code_Shobe )", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Personel Alter Column Code_Shobe smallint Not Null", True, "", Nothing)

            ' Same pattern for assets: a nullable column, a default warehouse 100, a fill, the
            ' key, then NOT NULL. The next block reuses warehouse 100 for A_Tahvil.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Amval Add Code_Anbar smallint Null", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "INSERT INTO AT_Anbar (Code_Anbar,Name_Anbar,ACC_M,ACC_E,ACC_A,ACC_T,ACC_F,Code_User,Date_Update,BGN)" &
                                              "values (100,'دفتر مرکزی','','','','','',100,GETDATE(),1)", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update AT_Amval Set Code_Anbar =100", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.AT_Amval ADD CONSTRAINT FK_AT_Amval_AT_Anbar FOREIGN KEY (Code_Anbar) REFERENCES dbo.AT_Anbar ( Code_Anbar )", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Amval Alter Column Code_Anbar smallint Not Null", True, "", Nothing)

        End If

        If Date_Set_S < "1392/12/11" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[AT_Forosh]([Code_Forosh] [smallint] NOT NULL," &
                                            "[Name_Forosh] [varchar](50) NOT NULL,	[ACC_M] [varchar](30) NOT NULL," &
                                            "	[Code_User] [int] NOT NULL,	[Date_Update] [smalldatetime] NOT NULL,	[BGN] [tinyint] NOT NULL, CONSTRAINT [PK_AT_Forosh] PRIMARY KEY CLUSTERED ([Code_Forosh] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY], CONSTRAINT [IX_AT_Forosh] UNIQUE NONCLUSTERED ([Name_Forosh] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]", True, "", Nothing)

            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[AT_Forosh]  WITH CHECK ADD  CONSTRAINT [FK_AT_Forosh_User_Setting] FOREIGN KEY([Code_User])REFERENCES [dbo].[User_Setting] ([Code_User]) ON UPDATE CASCADE ALTER TABLE [dbo].[AT_Forosh] CHECK CONSTRAINT [FK_AT_Forosh_User_Setting]", True, "", Nothing)

            ' Assets get the default vendor 1 through the same fill-then-constrain order used for
            ' branches and warehouses.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Amval Add Code_Forosh smallint Null", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "INSERT INTO AT_Forosh (Code_Forosh,Name_Forosh,ACC_M,Code_User,Date_Update,BGN)" &
                                              "values (1,'فروشنده 1','',100,GETDATE(),1)", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update AT_Amval Set Code_Forosh =1", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.AT_Amval ADD CONSTRAINT FK_AT_Amval_AT_Forosh FOREIGN KEY (Code_Forosh) REFERENCES dbo.AT_Forosh ( Code_Forosh )", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Amval Alter Column Code_Forosh smallint Not Null", True, "", Nothing)
            ' The old key on Code_AT_Vorodi is dropped so the column can be renamed, overwritten
            ' with warehouse 100 and pointed at AT_Anbar.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.A_Tahvil DROP CONSTRAINT FK_A_Tahvil_AT_Vorodi", True, "", Nothing)
            ' Builds a slash-separated path by walking Code_C_GH parents until the parent code is
            ' 0, prepending each name. For example, group 5 "B" has parent 2 "A" with parent 0:
            ' the first pass gives "/B", the second "/A/B", and SUBSTRING from 2 returns "A/B". If
            ' the group row is absent or its code is NULL, the loop is skipped and the result is
            ' empty.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Create FUNCTION [dbo].[Get_AT_Groh](@Code_AT_Groh int) RETURNS varchar(250) AS BEGIN	DECLARE @SathName varchar(150)	Declare  @Code_AT_Groh2 int = 0	Declare @P_Code int	Declare @L_Name varchar(150) = ''	Declare @Pr_Code int	Set @SathName=''	Select @Code_AT_Groh2 = isnull(Code_AT_Groh,0) From AT_Groh Where Code_AT_Groh =@Code_AT_Groh  IF @Code_AT_Groh2 <> 0 begin			SET @P_Code=@Code_AT_Groh		while @P_Code <> 0 begin			SET @L_Name=@SathName			Select @SathName=Name_AT_Groh,@PR_Code=Code_C_GH From AT_Groh Where Code_AT_Groh=@P_Code			if not @SathName is null begin				if @Code_AT_Groh<>0 Set @SathName='/' + @SathName			SET @SathName=@SathName+@L_Name			SET @P_Code=@PR_CODE			end 			else Break		end	End Set @SathName = substring(@SathName,2,999) RETURN(@SathName) END", True, "", Nothing)
            ' The column is renamed in two steps, through Tmp_Code_Anbar, and ends as Code_Anbar.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "EXECUTE sp_rename N'dbo.A_Tahvil.Code_AT_Vorodi', N'Tmp_Code_Anbar', 'COLUMN' ", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "EXECUTE sp_rename N'dbo.A_Tahvil.Tmp_Code_Anbar', N'Code_Anbar', 'COLUMN' ", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE FUNCTION [dbo].[Get_Name_AN] (@Code_AN int)  RETURNS varchar(150) AS BEGIN Declare @Ret varchar(150) Select @Ret =Name_Anbar From AT_Anbar Where Code_anbar = @Code_AN Return (@Ret) END", True, "", Nothing)
            ' Every handover is set to warehouse 100, which the previous block inserted into
            ' AT_Anbar, so the key added next validates.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update A_Tahvil Set Code_Anbar =100", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.A_Tahvil ADD CONSTRAINT FK_A_Tahvil_AT_Anbar FOREIGN KEY (Code_Anbar) REFERENCES dbo.AT_Anbar ( Code_Anbar )", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE FUNCTION [dbo].[Get_Name_Shobe] (@Code_Shobe int)  RETURNS varchar(150) AS BEGIN Declare @Ret varchar(150) Select @Ret =Name_Shobe From AT_Shobe Where Code_Shobe = @Code_Shobe Return (@Ret) END", True, "", Nothing)
            ' Finds plates that start with the branch code, reads the rest as an int, takes the
            ' maximum plus 1, and puts the branch code back in front. For branch 12 with plates
            ' '127' and '1210', the suffixes 7 and 10 give 11, so the result is '1211'. With no
            ' match, isnull gives 1, plus 1 is 2, so the result is '122'.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE FUNCTION dbo.Get_Pelak (@Code_Shobe Smallint)  RETURNS varchar(15) AS BEGIN  declare @Ret varchar(15) Select @Ret =isnull(max(cast(SUBSTRING(pelak,LEN(@Code_Shobe)+1,10) as int)),1) + 1 From AT_Amval Where LEFT(Pelak,LEN(@Code_Shobe)) = @Code_Shobe Set @Ret=ltrim(@Code_Shobe ) + @Ret  Return (@Ret) END", True, "", Nothing)
        End If
        If Date_Set_S < "1392/12/15" Then
            ' Removing this unique constraint lets AT_Amval hold repeated Pelak values again.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.AT_Amval DROP CONSTRAINT IX_AT_Amval", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE FUNCTION [dbo].[Get_Name_Forosh] (@Code_Forosh int)  RETURNS varchar(150) AS BEGIN Declare @Ret varchar(150) Select @Ret =Name_Forosh From AT_Forosh Where Code_Forosh = @Code_Forosh Return (@Ret) END", True, "", Nothing)
        End If
        If Date_Set_S < "1392/12/20" Then
            ' These foreign keys must go first, because SQL Server will not drop columns that a
            ' constraint still references. This undoes the warehouse and vendor columns that the
            ' two previous blocks added to AT_Amval.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.AT_Amval DROP CONSTRAINT FK_AT_Amval_AT_Forosh", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.AT_Amval DROP CONSTRAINT FK_AT_Amval_AT_Anbar", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.AT_Amval DROP COLUMN Date_K, Code_Anbar, Code_Forosh", True, "", Nothing)
            ' Adding a NOT NULL column with a DEFAULT fills existing Setting rows with the
            ' default, so the ALTER succeeds on a populated table.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.Setting ADD Dore smallint NOT NULL CONSTRAINT DF_Setting_Dore DEFAULT 1392", True, "", Nothing)

            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[AT_Faktor]([Code_F] [int] NOT NULL,[Date_F] [varchar](10) NOT NULL," &
                                            "[SN_F] [varchar](12) NOT NULL,[Code_Forosh] smallint NOT NULL,[Code_Anbar] [smallint] NOT NULL,[Sharh_F] [varchar](200) COLLATE Arabic_CI_AS NOT NULL," &
                                            "[Takhfif_F] [money] NOT NULL,[Price_Kol] [bigint] NOT NULL,[IS_Mal] [bit] NOT NULL,[Price_Mal] [money] NOT NULL," &
                                            "[Price_Avarez] [money] NOT NULL,[Code_User] [int] NOT NULL,[Level_U] [tinyint] NOT NULL,[ID_SYS] [smallint] NOT NULL," &
                                            "[BGN] [tinyint] NOT NULL,[Date_Update] [smalldatetime] NOT NULL,[Dore] [smallint] NOT NULL," &
                                            " CONSTRAINT [PK_AT_Faktor] PRIMARY KEY CLUSTERED ([Code_F] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, " &
                                            "IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]", True, "", Nothing)
            ' WITH NOCHECK skips validating existing rows, which this new table does not have yet.
            ' The CHECK CONSTRAINT that follows turns enforcement on for later inserts.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[AT_Faktor]  WITH NOCHECK ADD  CONSTRAINT [FK_AT_Faktor_AT_Forosh] FOREIGN KEY([Code_Forosh]) REFERENCES [dbo].[AT_Forosh] ([Code_Forosh]) ON UPDATE CASCADE ALTER TABLE [dbo].[AT_Faktor] CHECK CONSTRAINT [FK_AT_Faktor_AT_Forosh]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[AT_Faktor]  WITH CHECK ADD  CONSTRAINT [FK_AT_Faktor_AT_Anbar] FOREIGN KEY([Code_Anbar]) REFERENCES [dbo].[AT_Anbar] ([Code_Anbar]) ALTER TABLE [dbo].[AT_Faktor] CHECK CONSTRAINT [FK_AT_Faktor_AT_Anbar]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[AT_Faktor]  WITH NOCHECK ADD  CONSTRAINT [FK_AT_Faktor_User_Setting] FOREIGN KEY([Code_User])REFERENCES [dbo].[User_Setting] ([Code_User]) ALTER TABLE [dbo].[AT_Faktor] CHECK CONSTRAINT [FK_AT_Faktor_User_Setting]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[AT_Faktor_DTL]([ID_FF] [int] IDENTITY(1,1) NOT NULL,[Code_F] [int] NOT NULL,[Code_Amval] [int] NOT NULL," &
                                            "[Price] [bigint] NOT NULL,[Takhfif] [money] NOT NULL, CONSTRAINT [PK_AT_Faktor_DTL] PRIMARY KEY CLUSTERED ([ID_FF] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, " &
                                            "IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]", True, "", Nothing)
            ' ON DELETE CASCADE removes an invoice's lines when the invoice header is deleted. ON
            ' UPDATE CASCADE carries a changed Code_F into its lines.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[AT_Faktor_DTL]  WITH NOCHECK ADD  CONSTRAINT [FK_AT_Faktor_DTL_AT_Faktor] FOREIGN KEY([Code_F]) REFERENCES [dbo].[AT_Faktor] ([Code_F]) ON UPDATE CASCADE ON DELETE CASCADE ALTER TABLE [dbo].[AT_Faktor_DTL] CHECK CONSTRAINT [FK_AT_Faktor_DTL_AT_Faktor]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[AT_Faktor_DTL]  WITH CHECK ADD  CONSTRAINT [FK_AT_Faktor_DTL_Amval] FOREIGN KEY([Code_Amval]) REFERENCES [dbo].[AT_Amval] ([Code_Amval]) ALTER TABLE [dbo].[AT_Faktor_DTL] CHECK CONSTRAINT [FK_AT_Faktor_DTL_Amval]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[AT_Dore]([Code_Dore] [smallint] NOT NULL,	[Darsad_Mal] [smallmoney] NOT NULL," &
                                            "	[Darsad_Avarez] [smallmoney] NOT NULL,	[ACC_Mal] [varchar](30) NOT NULL,[ACC_Avarez] [varchar](30) NOT NULL,[ACC_Takhfif] [varchar](30) NOT NULL,BGN tinyint Not Null,Date_Update SmalldateTime Not Null, CONSTRAINT [PK_AT_Dore] PRIMARY KEY CLUSTERED ([Code_Dore] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, " &
                                            "IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]", True, "", Nothing)
            ' Seeds one period row so that A_Estehlak, created later, has a Code_Dore to
            ' reference.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Insert into AT_Dore values (1392,3.2,2.8,'','','',1,Getdate())", True, "", Nothing)
        End If
        If Date_Set_S < "1392/12/22" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE FUNCTION [dbo].[Get_Name_Personel] (@Code_Personel int)  RETURNS varchar(150) AS BEGIN Declare @Ret varchar(150) Select @Ret =Name_Personel From AT_Personel Where Code_Personel = @Code_Personel Return (@Ret) END", True, "", Nothing)
            ' The SQL for this step comes from a text box on frm_ST_Load, so the script itself is
            ' edited there and not in this module.
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txtVaziat.Text, True, "", Nothing)
        End If
        If Date_Set_S < "1392/12/25" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txtGroh.Text, True, "", Nothing)
        End If
        If Date_Set_S < "1392/12/26" Then
            ' Returns the Price of an invoice line for the asset, or 0 when there is none. When
            ' several lines match, the assignment keeps whichever row is read last, with no
            ' ordering.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE Function [dbo].[Get_Price_K](@Code_Amval int) returns bigint begin Declare @Price_F bigint = 0 Select @Price_F =Price From AT_Faktor_DTL FF Where Code_Amval = @Code_Amval return @Price_F end", True, "", Nothing)
            ' The DEFAULT 0 fills existing assets, so both price columns can be added as NOT NULL.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.AT_Amval ADD Price_End bigint NOT NULL CONSTRAINT DF_AT_Amval_Price_End DEFAULT 0", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.AT_Amval ADD Price_First bigint NOT NULL CONSTRAINT DF_AT_Amval_Price_First DEFAULT 0", True, "", Nothing)
        End If
        If Date_Set_S < "1393/01/23" Then
            ' The key is dropped and re-added because its delete rule cannot be altered in place.
            ' Deleting a transfer header now also deletes its lines.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.A_Enteghal_Dtl DROP CONSTRAINT FK_A_Enteghal_Dtl_A_Enteghal", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.A_Enteghal_Dtl ADD CONSTRAINT FK_A_Enteghal_Dtl_A_Enteghal FOREIGN KEY (Code_Enteghal) REFERENCES dbo.A_Enteghal(Code_Enteghal) ON UPDATE  CASCADE ON DELETE  CASCADE ", True, "", Nothing)
        End If
        If Date_Set_S < "1393/01/30" Then
            ' This first H_Name_Hesab only echoes the account code back. The next block replaces
            ' it.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE FUNCTION [dbo].[H_Name_Hesab](@ACC_CODE varchar(50),@Dore varchar(4))  RETURNS varchar(100) AS BEGIN Declare @Ret varchar(100) set @Ret = @ACC_CODE Return (@Ret) END", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Create Procedure dbo.PR_View_Faktor(@Name_View as Varchar(50),@Name_Table as Varchar(50)) as", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Create Procedure dbo.PR_View_Tavhvil(@Name_View as Varchar(50),@Name_Table as Varchar(50)) as", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Create Procedure dbo.PR_View_Enteghal(@Name_View as Varchar(50),@Name_Table as Varchar(50)) as", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Create Procedure [dbo].[PR_Sanad](@Name_Table as Varchar(50),@Code_S int,@Date_S varchar(10),@Sharh varchar(150)) as", True, "", Nothing)
        End If
        If Date_Set_S < "1393/02/01" Then
            ' ALTER changes the signature to a single parameter. The period is fixed inside the
            ' body, and for that value the name is looked up in another database's H_Name_Hesab;
            ' otherwise the code itself is returned.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER FUNCTION [dbo].[H_Name_Hesab](@ACC_CODE varchar(50))  RETURNS varchar(100) AS BEGIN Declare @Ret varchar(100) ,@Dore varchar(4) = '1393' Set @Ret = @ACC_CODE if @Dore = '1393' begin	Set @Ret = RENBEBEX_Maly_1_93.dbo.H_Name_Hesab(@ACC_CODE,'/') end Return (@Ret) END", True, "", Nothing)
            ' Several blocks below run this same script text again, so the text must stay valid to
            ' run more than once against a database that already holds its object.
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_GET_Vaziat.Text, True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_Estehlak.Text, True, "", Nothing)
            ' Next document number from another database: the maximum Code_S plus 1, or 1 when
            ' that table is empty, because NULL + 1 is NULL and isnull turns it into 1. A maximum
            ' of 41 gives 42.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Create Function dbo.Max_Sanad() RETURNS int AS BEGIN declare @Code int Select @Code = isnull(MAX(Code_S)+1,1) From RENBEBEX_Maly_1_93.dbo.HS_Sanad return @Code end", True, "", Nothing)
            ' Code_S is nullable on all three tables, so rows created before a document exists
            ' still fit.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Faktor Add Code_S int", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table A_Enteghal Add Code_S int", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table A_Tahvil Add Code_S int", True, "", Nothing)
        End If
        If Date_Set_S < "1393/02/02" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_GET_Vaziat.Text, True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_View_Faktor.Text, True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_View_Tahvil.Text, True, "", Nothing)
        End If
        If Date_Set_S < "1393/02/04" Then
            ' The new version also takes the asset. For example, branch 12 with the asset's group
            ' code 4 gives @Groh '3'. With no plate under prefix '12', the sequence is
            ' isnull(NULL,0)+1 = 1, padded to '000000001', and its right 4 characters '0001' give
            ' '12' + '3' + '0001' = '1230001'.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER FUNCTION [dbo].[Get_Pelak] (@Code_Shobe Smallint,@Code_Amval Int)  RETURNS varchar(15) AS BEGIN" &
                          "  declare @Ret varchar(15) declare @Groh varchar(2)" &
                          " Select @Groh = Code_AT_Groh-1 From AT_Amval inner Join AT_Kala On AT_Amval.Code_Kala = AT_Kala.Code_Kala Where Code_Amval = @Code_Amval" &
                          " Select @Ret =isnull(max(cast(SUBSTRING(pelak,LEN(@Code_Shobe)+1,10) as int)),0) + 1 From AT_Amval Where LEFT(Pelak,LEN(@Code_Shobe)) = @Code_Shobe" &
                          " Set @Ret = '00000000' + @Ret" &
                          " Set @Ret=ltrim(@Code_Shobe)+ @Groh + right(@Ret,4)" &
                          " Return (@Ret) END", True, "", Nothing)
        End If
        If Date_Set_S < "1393/04/03" Then
            ' The order is add nullable, backfill '', then tighten to NOT NULL. The final ALTER
            ' fails if any NULL is left.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Faktor Add Ghabz_F varchar(10) Null", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update AT_Faktor Set Ghabz_F = '' Where Ghabz_F is null", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Faktor Alter Column Ghabz_F varchar(10) Not Null", True, "", Nothing)
            ' Creates the per-user shortcut table. Its image column forces TEXTIMAGE_ON to name a
            ' filegroup.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[User_ShortCut]( [ID_USH] [int] IDENTITY(1,1) NOT NULL, [Code_User] [int] NOT NULL," &
                                          " [USH_Name] [varchar](50) NOT NULL, [cWidth] [int] NOT NULL, [cHeight] [int] NOT NULL," &
                                          " [cTop] [int] NOT NULL, [cLeft] [int] NOT NULL, [cColor] [int] NOT NULL, [HotKey] [varchar](2) NOT NULL," &
                                          " [Caption] [varchar](50) NOT NULL, [Operation] [varchar](50) NOT NULL, [Pic] [image] NULL, " &
                                          " CONSTRAINT [PK_User_ShortCut] PRIMARY KEY CLUSTERED  ( [ID_USH] ASC )WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, " &
                                          "IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] ) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]  " &
                                           "", True, "", Nothing)
        End If
        If Date_Set_S < "1393/04/04" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_Makan.Text, True, "", Nothing)
        End If
        If Date_Set_S < "1393/04/15" Then
            ' Same nullable, backfill, NOT NULL sequence, adding a plate number to each transfer
            ' line.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table A_Enteghal_Dtl Add Pelak_N varchar(15) Null", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update A_Enteghal_Dtl Set Pelak_N = '' Where Pelak_N is null", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table A_Enteghal_Dtl Alter Column Pelak_N varchar(15) Not Null", True, "", Nothing)
        End If
        If Date_Set_S < "1393/04/28" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Personel Add Code_User int Null", True, "", Nothing)
            ' Existing personnel rows are given user 100 so the column can become NOT NULL.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update AT_Personel Set Code_User = 100 Where Code_User is null", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Personel Alter Column Code_User int Not Null", True, "", Nothing)
        End If
        If Date_Set_S < "1393/05/11" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Amval Add Level_U Tinyint Null", True, "", Nothing)
            ' Existing assets get Level_U 3 before the column is made NOT NULL.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update AT_Amval Set Level_U = 3 Where Level_U is null", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Amval Alter Column Level_U Tinyint Not Null", True, "", Nothing)
        End If

        If Date_Set_S < "1393/05/20" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_Sanad.Text, True, "", Nothing)
        End If

        If Date_Set_S < "1393/06/01" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_Check_Amval.Text, True, "", Nothing)
        End If
        If Date_Set_S < "1393/06/10" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_V_Jamdar.Text, True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_GET_Vaziat.Text, True, "", Nothing)
        End If
        If Date_Set_S < "1393/06/20" Then
            ' String.Replace matches case exactly and replaces every occurrence. So this only
            ' turns the script into an ALTER if it is spelled "Create", and any other "Create" in
            ' its body changes too.
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_Estehlak.Text.Replace("Create", "ALTER "), True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_View_Enteghal.Text, True, "", Nothing)
        End If
        If Date_Set_S < "1393/06/28" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_View_Enteghal.Text, True, "", Nothing)
        End If
        If Date_Set_S < "1393/07/10" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Amval Add Dore_ES Smallint", True, "", Nothing)
        End If
        If Date_Set_S < "1393/08/10" Then
            ' Repair records reference both an asset and a user. Code_S stays nullable, as on the
            ' other document tables.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[A_Tamir]([Code_Tamir] [int] NOT NULL,[Date_Tamir] [varchar](10) NOT NULL,[SN_Tamir] [int] NOT NULL,[Code_Amval] [int] NOT NULL,[Noe_Tamir] bit NOT NULL," &
                                              "[Price_Tamir] [int] NOT NULL,[Matn_Tamir] [varchar](100) NOT NULL,[Level_U] [tinyint] NOT NULL,[Code_User] [int] NOT NULL,[Date_Update] [smalldatetime] NOT NULL,[BGN] [tinyint] NOT NULL,[Code_S] [int] NULL, CONSTRAINT [PK_A_Tamir] PRIMARY KEY CLUSTERED " &
                                              "([Code_Tamir] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Tamir]  WITH CHECK ADD  CONSTRAINT [FK_A_Tamir_AT_Amval] FOREIGN KEY(Code_Amval) REFERENCES [dbo].[AT_Amval] (Code_Amval) ON UPDATE CASCADE ALTER TABLE [dbo].[A_Tamir] CHECK CONSTRAINT [FK_A_Tamir_AT_Amval]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Tamir]  WITH CHECK ADD  CONSTRAINT [FK_A_Tamir_User_Setting] FOREIGN KEY([Code_User]) REFERENCES [dbo].[User_Setting] ([Code_User]) ALTER TABLE [dbo].[A_Tamir] CHECK CONSTRAINT [FK_A_Tamir_User_Setting]", True, "", Nothing)

        End If

        If Date_Set_S < "1393/08/17" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_View_Tamir.Text, True, "", Nothing)
        End If

        If Date_Set_S < "1393/08/20" Then
            ' The increase and sale tables below share one layout: a code key, a serial, an asset,
            ' an amount and text, user and update stamps, and a nullable Code_S.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[A_Afzayesh]([Code_Afzayesh] [int] NOT NULL,[Date_Afzayesh] [varchar](10) NOT NULL,[SN_Afzayesh] [int] NOT NULL,[Code_Amval] [int] NOT NULL,[Noe_Afzayesh] tinyint NOT NULL,[Price_Afzayesh] [int] NOT NULL,[Matn_Afzayesh] [varchar](100) NOT NULL," &
                                              "[Level_U] [tinyint] NOT NULL,[Code_User] [int] NOT NULL,[Date_Update] [smalldatetime] NOT NULL,[BGN] [tinyint] NOT NULL,[Code_S] [int] NULL, CONSTRAINT [PK_A_Afzayesh] PRIMARY KEY CLUSTERED ([Code_Afzayesh] ASC)WITH (" &
                                              "PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Afzayesh]  WITH CHECK ADD  CONSTRAINT [FK_A_Afzayesh_AT_Amval] FOREIGN KEY(Code_Amval) REFERENCES [dbo].[AT_Amval] (Code_Amval) ON UPDATE CASCADE ALTER TABLE [dbo].[A_Afzayesh] CHECK CONSTRAINT [FK_A_Afzayesh_AT_Amval]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Afzayesh]  WITH CHECK ADD  CONSTRAINT [FK_A_Afzayesh_User_Setting] FOREIGN KEY([Code_User]) REFERENCES [dbo].[User_Setting] ([Code_User]) ALTER TABLE [dbo].[A_Afzayesh] CHECK CONSTRAINT [FK_A_Afzayesh_User_Setting]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[A_Forosh]([Code_Forosh] [int] NOT NULL,[Date_Forosh] [varchar](10) NOT NULL,[SN_Forosh] [int] NOT NULL,[Code_Amval] [int] NOT NULL,[Code_T_Forosh] smallint NOT NULL" &
                            ",[Price_Forosh] [int] NOT NULL,[Matn_Forosh] [varchar](100) NOT NULL,[Level_U] [tinyint] NOT NULL,[Code_User] [int] NOT NULL,[Date_Update] [smalldatetime] NOT NULL,[BGN] [tinyint] NOT NULL,[Code_S] [int] NULL, CONSTRAINT [PK_A_Forosh] PRIMARY KEY CLUSTERED ([Code_Forosh] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF," &
                            " IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Forosh]  WITH CHECK ADD  CONSTRAINT [FK_A_Forosh_AT_Amval] FOREIGN KEY(Code_Amval) REFERENCES [dbo].[AT_Amval] (Code_Amval)" &
                                              " ON UPDATE CASCADE ALTER TABLE [dbo].[A_Forosh] CHECK CONSTRAINT [FK_A_Forosh_AT_Amval]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Forosh]  WITH CHECK ADD  CONSTRAINT [FK_A_Forosh_User_Setting] FOREIGN KEY([Code_User]) REFERENCES [dbo].[User_Setting] " &
                                              "([Code_User]) ALTER TABLE [dbo].[A_Forosh] CHECK CONSTRAINT [FK_A_Forosh_User_Setting]", True, "", Nothing)
            ' A sale references AT_Forosh through Code_T_Forosh, not through its own Code_Forosh,
            ' which is the sale's primary key.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Forosh]  WITH CHECK ADD  CONSTRAINT [FK_A_Forosh_AT_Forosh] FOREIGN KEY([Code_T_Forosh]) REFERENCES [dbo].[AT_Forosh] (" &
                                "[Code_Forosh]) ALTER TABLE [dbo].[A_Forosh] CHECK CONSTRAINT [FK_A_Forosh_AT_Forosh]", True, "", Nothing)

            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_View_Afzayesh.Text, True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_View_Forosh.Text, True, "", Nothing)
        End If
        If Date_Set_S < "1393/09/03" Then
            ' Unlike the other document tables, Code_Estehlak is an identity, and each row is tied
            ' to a period in AT_Dore.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[A_Estehlak]([Code_Estehlak] [int] IDENTITY(1,1) NOT NULL,[Date_Estehlak] [varchar](10) NOT NULL,[Code_Dore] smallint NOT NULL,[Code_Amval] [int] NOT NULL," &
                                              "[Price_Estehlak] [int] NOT NULL,[Code_User] [int] NOT NULL, [Date_Update] [smalldatetime] NOT NULL,[BGN] [tinyint] NOT NULL,[Code_S] [int] NULL, CONSTRAINT [PK_A_Estehlak] PRIMARY KEY CLUSTERED ([Code_Estehlak] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Estehlak]  WITH CHECK ADD  CONSTRAINT [FK_A_Estehlak_AT_Amval] FOREIGN KEY([Code_Amval]) REFERENCES [dbo].[AT_Amval] ([Code_Amval]) ON UPDATE CASCADE ALTER TABLE [dbo].[A_Estehlak] CHECK CONSTRAINT [FK_A_Estehlak_AT_Amval]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Estehlak]  WITH CHECK ADD  CONSTRAINT [FK_A_Estehlak_AT_Dore] FOREIGN KEY([Code_Dore]) REFERENCES [dbo].[AT_Dore] ([Code_Dore]) ALTER TABLE [dbo].[A_Estehlak] CHECK CONSTRAINT [FK_A_Estehlak_AT_Dore]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Estehlak]  WITH CHECK ADD  CONSTRAINT [FK_A_Estehlak_User_Setting] FOREIGN KEY([Code_User]) REFERENCES [dbo].[User_Setting] ([Code_User]) ALTER TABLE [dbo].[A_Estehlak] CHECK CONSTRAINT [FK_A_Estehlak_User_Setting]", True, "", Nothing)
        End If
        If Date_Set_S < "1393/09/04" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_Estehlak.Text.Replace("Create", "ALTER "), True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_GET_Vaziat.Text, True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_Split_Hesab.Text, True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_Sanad.Text, True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_Get_Price_END.Text, True, "", Nothing)
            ' The default('') fills existing Setting rows, so the NOT NULL column can be added to
            ' a populated table.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table Setting Add xServer varchar(200) not null default('') ", True, "", Nothing)
        End If

        If Date_Set_S < "1393/09/05" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_Sanad.Text, True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table Setting Add xCompany int not null default(0) ", True, "", Nothing)

        End If
        If Date_Set_S < "1393/09/23" Then
            ' All eight label columns are added in one ALTER, each with a NOT NULL default so
            ' existing rows receive the default text.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "  Alter Table Setting Add AT_Filde_1 varchar(50) Not Null Default('فیلد 1')," &
                                              "AT_Filde_2 varchar(50) Not Null Default('فیلد 2')," &
                                              "AT_Filde_3 varchar(50) Not Null Default('فیلد 3')," &
                                              "AT_Filde_4 varchar(50) Not Null Default('فیلد 4') ," &
                                              "Tahvil_Filde_1 varchar(50) Not Null Default('فیلد 1')  ," &
                                              "Tahvil_Filde_2 varchar(50) Not Null Default('فیلد 2')  ," &
                                              "Entehal_Filde_1 varchar(50) Not Null Default('فیلد 1')  ," &
                                              "Entehal_Filde_2 varchar(50) Not Null Default('فیلد 2')  ", True, "", Nothing)
        End If

        If Date_Set_S < "1393/10/03" Then
            ' Existing assets get 0 from the default.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Amval Add Omr_Mah tinyint not null default(0) ", True, "", Nothing)

        End If
        If Date_Set_S < "1393/10/05" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_Estehlak.Text.Replace("Create", "ALTER "), True, "", Nothing)
        End If
        If Date_Set_S < "1393/10/15" Then
            ' A SELECT that assigns a variable keeps the value from the last row it reads. If no
            ' transfer line exists, @Ret stays NULL and the passed @Pelak is returned.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Create FUNCTION [dbo].[Get_Last_Pelak] (@Code_Amval int,@Pelak varchar(20))  RETURNS varchar(20) AS BEGIN " &
                                              " Declare @Ret varchar(50) Select @Ret = Pelak_N From A_Enteghal_Dtl Where Code_Amval = @Code_Amval Order By Code_Enteghal Desc	if @Ret is null  begin Set @Ret = @Pelak end Return (@Ret) END", True, "", Nothing)
        End If
        If Date_Set_S < "1393/10/20" Then
            ' UNION ALL keeps duplicates, so an asset appears once with its original plate and
            ' once more for each transfer line that carries a new plate.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Create View V_Pelak_All as Select Code_Amval,Code_AT_Groh,Pelak From AT_Amval inner Join AT_Kala On AT_Amval.Code_Kala = AT_Kala.Code_Kala  union all Select T.Code_Amval,Code_AT_Groh,T.Pelak_N From A_Enteghal_Dtl T inner Join AT_Amval A On T.Code_Amval = A.Code_Amval inner Join AT_Kala On A.Code_Kala = AT_Kala.Code_Kala ", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_Get_Pelak.Text, True, "", Nothing)
        End If
        If Date_Set_S < "1393/12/23" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_Get_Price_END.Text.Replace("Create", "ALTER "), True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_View_Estehlak.Text, True, "", Nothing)

        End If

        If Date_Set_S < "1394/02/18" Then
            ' Returns the name for the asset's row in V_Jamdar, or '' when there is none.
            ' Get_Name_Personel exists by this point because an earlier block created it.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Create Function [dbo].[Get_Last_Person](@Code_Amval int) returns Varchar(100) begin Declare @Name_V varchar(50) = '' select @Name_V = dbo.Get_Name_Personel(Code_Personel) From V_Jamdar  WHere Code_Amval = @Code_Amval return @Name_V end", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_Get_Price_Z.Text, True, "", Nothing)

        End If

        If Date_Set_S < "1394/03/18" Then
            ' The DEFAULT '' lets ACC_D be added as NOT NULL to an AT_Hesab that already has rows.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.AT_Hesab ADD ACC_D varchar(30) NOT NULL CONSTRAINT DF_AT_Hesab_ACC_D DEFAULT ''", True, "", Nothing)
        End If
        If Date_Set_S < "1394/03/22" Then
            ' Scrap records also name a warehouse, with a foreign key to AT_Anbar below.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE TABLE [dbo].[A_Zayeat]([Code_Zayeat] [int] NOT NULL,[Date_Zayeat] [varchar](10) NOT NULL,[SN_Zayeat] [int] NOT NULL,[Code_Amval] [int] NOT NULL,[Code_Anbar] [smallint] NOT NULL" &
            ",[Price_Zayeat] [int] NOT NULL,[Matn_Zayeat] [varchar](100) NOT NULL,[Level_U] [tinyint] NOT NULL,[Code_User] [int] NOT NULL,[Date_Update] [smalldatetime] NOT NULL,[BGN] [tinyint] NOT NULL,[Code_S] [int] NULL," &
            " CONSTRAINT [PK_A_Zayeat] PRIMARY KEY CLUSTERED ([Code_Zayeat] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Zayeat]  WITH CHECK ADD  CONSTRAINT [FK_A_Zayeat_AT_Amval] FOREIGN KEY(Code_Amval) REFERENCES [dbo].[AT_Amval] (Code_Amval) ON UPDATE CASCADE ALTER TABLE [dbo].[A_Zayeat] CHECK CONSTRAINT [FK_A_Zayeat_AT_Amval]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Zayeat]  WITH CHECK ADD  CONSTRAINT [FK_A_Zayeat_AT_Anbar] FOREIGN KEY(Code_Anbar) REFERENCES [dbo].[AT_Anbar] (Code_Anbar) ALTER TABLE [dbo].[A_Zayeat] CHECK CONSTRAINT [FK_A_Zayeat_AT_Anbar]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE [dbo].[A_Zayeat]  WITH CHECK ADD  CONSTRAINT [FK_A_Zayeat_User_Setting] FOREIGN KEY([Code_User]) REFERENCES [dbo].[User_Setting] ([Code_User]) ALTER TABLE [dbo].[A_Zayeat] CHECK CONSTRAINT [FK_A_Zayeat_User_Setting]", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_V_Jamdar.Text.Replace("Create", "ALTER "), True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_GET_Vaziat.Text, True, "", Nothing)
            ' Builds the scrap procedure script by renaming every "Afzayesh" in the increase
            ' procedure's text to "Zayeat", including inside table and column names.
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_View_Afzayesh.Text.Replace("Afzayesh", "Zayeat"), True, "", Nothing)
        End If

        If Date_Set_S < "1394/04/01" Then
            ' TOP 1 with descending Code_Enteghal makes the value come from the most recent
            ' transfer line of the asset. The passed @Pelak is still the fallback.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER FUNCTION [dbo].[Get_Last_Pelak] (@Code_Amval int,@Pelak varchar(20))  RETURNS varchar(20) AS BEGIN " &
                                              " Declare @Ret varchar(50) Select top 1 @Ret = Pelak_N From A_Enteghal_Dtl Where Code_Amval = @Code_Amval Order By Code_Enteghal Desc	 if @Ret is null  begin Set @Ret = @Pelak end Return (@Ret) END", True, "", Nothing)
            ' The procedure Del_Filde is called with the view's name before the script that
            ' defines V_Ghardesh runs.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Del_Filde 'V_Ghardesh'", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_V_Ghardesh.Text, True, "", Nothing)
            ' The first half lists handovers of assets that were never transferred. The second
            ' half lists transfers, except those where another transfer of the same asset has
            ' Code_Personel_V equal to this transfer's Code_Personel. TOP 100 PERCENT is there so
            ' the view can carry ORDER BY.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "CREATE  View [dbo].[V_Jamdar_Z] as Select TOP 100 Percent 'تحویل' as Noe,T.Code_Tahvil as Code_A,Code_Amval,Code_Personel,Code_AT_Makan,Code_AT_Hazine,Date_Tahvil As Date_A from A_Tahvil_Dtl TT Inner Join A_Tahvil T On T.Code_Tahvil = TT.Code_Tahvil AND TT.Code_Amval Not In(Select Code_Amval From A_Enteghal_Dtl)" &
                                              " Union Select TOP 100 Percent 'انتقال' as Noe,E.Code_Enteghal as Code_A,Code_Amval,Code_Personel,Code_AT_Makan,Code_AT_Hazine,Date_Enteghal As Date_A from A_Enteghal_Dtl EE Inner Join A_Enteghal E On E.Code_Enteghal = EE.Code_Enteghal AND Code_Amval Not In(Select Code_Amval From A_Enteghal_Dtl EE2 Inner Join A_Enteghal E2 On E2.Code_Enteghal = EE2.Code_Enteghal Where E2.Code_Personel_V = E.Code_Personel AND EE2.Code_Amval =EE.Code_Amval) Order By Date_A Desc", True, "", Nothing)
            ' Reads Code_Personel from V_Jamdar_Z for the asset and starts at 0, so 0 comes back
            ' when the asset has no row.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Create Function [dbo].[Get_Last_Person_Code](@Code_Amval int) returns smallint begin Declare @Name_V int = 0 select @Name_V = Code_Personel From V_Jamdar_Z  WHere Code_Amval = @Code_Amval return @Name_V end", True, "", Nothing)
        End If
        If Date_Set_S < "1394/04/05" Then
            ' Both warehouse columns are nullable and each has its own foreign key to AT_Anbar;
            ' the second constraint name takes the suffix 1.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.A_Enteghal ADD Code_Anbar_V Smallint Null", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.A_Enteghal ADD Code_Anbar_S Smallint Null", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.A_Enteghal ADD CONSTRAINT FK_A_Enteghal_AT_Anbar FOREIGN KEY (Code_Anbar_V) REFERENCES dbo.AT_Anbar(Code_Anbar) ON UPDATE  NO ACTION ON DELETE  NO ACTION ", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.A_Enteghal ADD CONSTRAINT FK_A_Enteghal_AT_Anbar1 FOREIGN KEY(Code_Anbar_S) REFERENCES dbo.AT_Anbar(Code_Anbar) ON UPDATE  NO ACTION ON DELETE  NO ACTION ", True, "", Nothing)
            ' The two personnel columns become nullable, so a transfer row no longer has to name a
            ' person.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.A_Enteghal Alter Column Code_Personel_V Smallint Null", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE dbo.A_Enteghal Alter Column Code_Personel Smallint Null", True, "", Nothing)
            ' The initializer '' makes the function return an empty string, not NULL, when no
            ' warehouse matches. The same change follows for Get_Name_Personel.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER FUNCTION [dbo].[Get_Name_AN] (@Code_AN int)  RETURNS varchar(150) AS BEGIN Declare @Ret varchar(150)='' Select @Ret =Name_Anbar From AT_Anbar Where Code_anbar = @Code_AN Return (@Ret) END", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER FUNCTION [dbo].[Get_Name_Personel] (@Code_Personel int)  RETURNS varchar(150) AS BEGIN Declare @Ret varchar(150)='' Select @Ret =Name_Personel From AT_Personel Where Code_Personel = @Code_Personel Return (@Ret) END", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table A_Estehlak Add Code_Enteghal int Null", True, "", Nothing)
            ' With ON DELETE CASCADE, deleting a transfer also deletes the depreciation rows
            ' linked to it. The handover and sale links added next do the same.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE A_Estehlak ADD CONSTRAINT FK_A_Enteghal_A_Estehlak FOREIGN KEY (Code_Enteghal) REFERENCES dbo.A_Enteghal(Code_Enteghal) ON DELETE  Cascade", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table A_Estehlak Add Code_Tahvil int Null", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE A_Estehlak ADD CONSTRAINT FK_A_Tahvil_A_Estehlak FOREIGN KEY (Code_Tahvil) REFERENCES dbo.A_Tahvil(Code_Tahvil) ON DELETE  Cascade", True, "", Nothing)

        End If
        If Date_Set_S < "1394/04/15" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table A_Estehlak Add Code_Forosh int Null", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER TABLE A_Estehlak ADD CONSTRAINT FK_A_Forosh_A_Estehlak FOREIGN KEY (Code_Forosh) REFERENCES dbo.A_Forosh(Code_Forosh) ON DELETE  Cascade", True, "", Nothing)
        End If
        If Date_Set_S < "1394/04/25" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Hesab Add ACC_H varchar(30) Not Null Default('')", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Hesab Add ACC_Z varchar(30) Not Null Default('') ", True, "", Nothing)
            ' The body returns '' from a smallint function, and SQL Server converts that to 0, so
            ' the function returns 0 for any input.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Create Function dbo.Get_Estehlak_A(@Code_Amval int ,@Date_Tahvil varchar(10),@I int) returns smallint begin return ''  end", True, "", Nothing)

        End If
        If Date_Set_S < "1394/06/15" Then
            ' The view now also returns a date per row: Date_B for the original plate and
            ' Date_Enteghal for each transfer plate, which is why A_Enteghal is joined in.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER View [dbo].[V_Pelak_All] as Select Code_Amval,Code_AT_Groh,Pelak,Date_B From AT_Amval inner Join AT_Kala On AT_Amval.Code_Kala = AT_Kala.Code_Kala  union all " &
                                              " Select T.Code_Amval,Code_AT_Groh,T.Pelak_N,Date_Enteghal From A_Enteghal_Dtl T inner Join A_Enteghal E On T.Code_Enteghal = E.Code_Enteghal inner Join AT_Amval A On T.Code_Amval = A.Code_Amval inner Join AT_Kala On A.Code_Kala = AT_Kala.Code_Kala ", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_GET_Vaziat.Text, True, "", Nothing)
        End If
        If Date_Set_S < "1394/06/25" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_Sanad.Text, True, "", Nothing)
            ' Unlike the earlier "Create" replacements, these match upper-case "CREATE", so each
            ' script must spell the keyword that way to become an ALTER.
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_View_Afzayesh.Text.Replace("CREATE", "ALTER"), True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_View_Enteghal.Text.Replace("CREATE", "ALTER"), True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_View_Estehlak.Text.Replace("CREATE", "ALTER"), True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_View_Faktor.Text.Replace("CREATE", "ALTER"), True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_View_Tahvil.Text.Replace("CREATE", "ALTER"), True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Del_Filde 'PR_View_Zayeat'", True, "", Nothing)
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_PR_View_Zayeat.Text, True, "", Nothing)
            ' Same lookup as Get_Last_Pelak, but it reads up to the two newest transfer lines into
            ' one variable. It still falls back to @Pelak when the asset has no transfer line.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Create FUNCTION [dbo].[Get_Last_Pelak_Pr] (@Code_Amval int,@Pelak varchar(20))  RETURNS varchar(20) AS BEGIN " &
                                                 " Declare @Ret varchar(50) Select top 2 @Ret = Pelak_N From A_Enteghal_Dtl Where Code_Amval = @Code_Amval Order By Code_Enteghal Desc	 if @Ret is null  begin Set @Ret = @Pelak end Return (@Ret) END", True, "", Nothing)

            ' The default '' fills existing AT_Kala rows, so the column can be NOT NULL.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Kala Add Matn_Kala Varchar(100) Not Null Default('')", True, "", Nothing)
        End If

        If Date_Set_S < "1394/08/25" Then
            ' Existing users receive BGN 1 from the default.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table User_Setting Add BGN Tinyint Not Null Default(1) ", True, "", Nothing)
        End If

        If Date_Set_S < "1394/09/01" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Del_Filde 'V_Jamdar_A'", True, "", Nothing)
            ' Lists each transfer into a warehouse unless the same asset later left that
            ' warehouse. A later departure means a transfer with Code_Anbar_V equal to this row's
            ' Code_Anbar_S and a later Date_Enteghal. Assets found in A_Zayeat are left out too.
            ' The varchar date comparison relies on the fixed-width format.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Create View [dbo].[V_Jamdar_A] as Select TOP 100 Percent 'انتقال' as Noe,E.Code_Enteghal as Code_A,Code_Amval,Code_Anbar_S as Code_Anbar,Code_AT_Makan,Code_AT_Hazine,Date_Enteghal As Date_A from A_Enteghal_Dtl EE Inner Join A_Enteghal E On E.Code_Enteghal = EE.Code_Enteghal AND Code_Amval Not In(Select Code_Amval From A_Enteghal_Dtl EE2 Inner Join A_Enteghal E2 On E2.Code_Enteghal = EE2.Code_Enteghal Where E2.Code_Anbar_V = E.Code_Anbar_S AND EE2.Code_Amval =EE.Code_Amval and E2.Date_Enteghal > E.Date_Enteghal  Union Select Code_Amval From A_Zayeat) Order By Date_A Desc", True, "", Nothing)
        End If

        If Date_Set_S < "1394/12/01" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_Estehlak.Text.Replace("CREATE", "ALTER"), True, "", Nothing)
        End If
        If Date_Set_S < "1394/12/10" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_GET_Vaziat.Text, True, "", Nothing)
        End If

        If Date_Set_S < "1396/02/30" Then
            ' Widens ID_SYS from smallint to int. Existing values keep their numbers.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Alter Table AT_Faktor Alter Column ID_SYS int not null", True, "", Nothing)
        End If
        If Date_Set_S < "1398/05/20" Then
            ' The two new columns are nullable and have no default, so existing Setting rows hold
            ' NULL until the next block copies UIS5 into UIS6.
            RALVELIN_Data.ExecuteNonquery(frm_ST_Load, "ALTER TABLE Setting Add UIS5 Varchar(100),UIS6 Varchar(100)")
        End If
        'در این قسمت برای تغییرات مهم و بزرگ در برنامه باید و کار خاصی مثل آپدیت نیاز باشد کدنویسی شود
        If Date_Set_S < "1398/06/20" Then
            ' Without a WHERE clause, every Setting row takes its UIS5 value into UIS6.
            RALVELIN_Data.ExecuteNonquery(frm_ST_Load, "Update Setting Set UIS6 = UIS5")
        End If

        If Date_Set_S < "1399/05/10" Then
            ' The default 0 fills existing Setting rows, so the NOT NULL column can be added.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALter Table Setting ADD Type_Pelak_Tahvil tinyint Not Null Default(0)", True, "", Nothing)

        End If

        'این قسمت نسخه آپدیت را نشان میدهد
        Dim Version_Update As String = "1399/05/10"
        ' The running assembly version, passed through Version_Format, is compared numerically
        ' with the stored one below.
        Dim Version_Insert As Double = RALVELIN_Public.Version_Format((My.Application.Info.Version.ToString))

        ' Val reads the leading digits of the decrypted text. A stored 1300 against a running 1240
        ' takes this branch, while a stored 1234 against a running 1240 takes the ElseIf. When the
        ' two are equal, neither branch runs.
        If Val(Version_Set) > Version_Insert Then
            ' End stops the whole process at once, so answering No leaves the database with
            ' whatever blocks have already run, and the stamp is not written.
            If RALVELIN_Error.MDL_MsgBox("نسخه نرم افزار شما قديمي تر از بانك اطلاعاتي شماست آيا ادامه مي دهيد؟", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Yes_No, "اخطار نسخه نرم افزار", RALVELIN.Error.RALVELIN_Error.Noe_Button.Button1) <> MsgBoxResult.Yes Then End
        ElseIf Val(Version_Set) < Version_Insert Then
            ' Records when the version was raised along with the newer encrypted version, so the
            ' next start finds them equal.
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update Setting Set Date_Set = GETDATE(),UPV12 = '" & RALVELIN_Public.Mdl_EncryptStr(Version_Insert, Update_Enc) & "' ", True, "", Nothing)
        End If

        ' Version_Update must be at least the highest block threshold. Otherwise the stamp never
        ' reaches that threshold, and that block runs again on every start.
        If Date_Set_S < Version_Update Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update Setting Set UPD11 ='" & RALVELIN_Public.Mdl_EncryptStr(Version_Update, Update_Enc) & "' ", True, "", Nothing)
        End If
        ' Failures inside the helper calls are not reflected here, so callers cannot use the
        ' return value to tell whether each statement succeeded.
        Return True
    End Function
End Module
