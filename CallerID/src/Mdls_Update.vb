''' <summary>
''' Brings the Setting table and a database function up to the level this build expects. It reads
''' the encrypted update date and version, and creates a default Setting row when none exists. It
''' then applies the dated schema change and writes back the newer version and date, each encrypted
''' with Update_Enc.
''' </summary>
Module Mdls_Update
    Public Update_Enc As String = "&*#$SDG"
    Public Update_Date As String
    Function Mdl_Setting_Update_Master() As Boolean
        ' This local hides the module field Update_Date, so the field is not written here.
        Dim Update_Date As String = "1391/01/01"
        Dim Update_Develop As String
        Dim Update_Version As String = "1000000000"
        Update_Date = RALVELIN_Data.Find_Dual_Data(frm_ST_Load, "Select UPD11,UPV12 From Setting", Update_Version, Nothing, Nothing, Nothing, Nothing)

        If Update_Date = Nothing Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Insert into Setting Values (1,'','','',GETDATE(),'',0,0,0,0,'',0,'','',null,2356,'127.0.0.1',8)", True, "", Nothing)
        End If
        Update_Date = RALVELIN_Public.Mdl_DecryptStr(Update_Date, Update_Enc)
        Update_Version = RALVELIN_Public.Mdl_DecryptStr(Update_Version, Update_Enc)

        ' The dates are compared as text, which orders correctly only because both sides use the
        ' fixed yyyy/mm/dd form.
        If Update_Date < "1392/03/30" Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, "ALTER FUNCTION [dbo].[Get_Name] (@Number varchar(15)) RETURNS varchar(100)AS BEGIN declare @Name varchar(100) Select Top 1 @Name = Name_T + ' ' + Fame_T + ' - ' + Company + ' - ' + Soft From List_Tel Where Tel <> '' AND  Tel = @Number Return @Name End", True, "", Nothing)
        End If
        Update_Develop = "1392/03/30"
        Dim SW_Ver As Long
        SW_Ver = Replace(My.Application.Info.Version.ToString, ".", "")
        Dim DB_Ver As Double = Val(Update_Version)
        If DB_Ver > SW_Ver Then
        ElseIf DB_Ver < SW_Ver Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update Setting Set Date_Set = GETDATE(),UPV12 = '" & Replace(RALVELIN_Public.Mdl_EncryptStr(SW_Ver, Update_Enc), "'", "''") & "' ", True, "", Nothing)
        End If
        If Update_Date < Update_Develop Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, "Update Setting Set UPD11 ='" & Replace(RALVELIN_Public.Mdl_EncryptStr(Update_Develop, Update_Enc), "'", "''") & "' ", True, "", Nothing)
        End If
        Return True
    End Function
End Module
