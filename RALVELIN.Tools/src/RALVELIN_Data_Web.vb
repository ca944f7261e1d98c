Imports RALVELIN.Error.RALVELIN_Error
Public Class RALVELIN_Data_Web
    Public Sub New()
        ' stays out: MDL_Class_Initialize belongs to the hidden strings of this class (its SQL and
        ' texts are numeric tokens); nothing here decodes them.
#If Hidden_Strings Then
        Call MDL_Class_Initialize()
#End If
    End Sub

    Public Function ExecuteNonquery(ByVal MeForm As Object, ByVal CommandText As String, Optional ByVal IS_Error_Box As Boolean = True) As Boolean
        Return WS_ExecuteNonquery(MeForm, CommandText, Nothing, IS_Error_Box)
    End Function

    Public Function ExecuteNonquery(ByVal MeForm As Object, ByVal CommandText As String, ByVal CommandType As CommandType, ByVal Params() As Data.Databank.RALVELIN_Parametr, Optional IS_Error_Box As Boolean = True, Optional ByRef ID_IDENTITY As Long = 0) As Boolean
        If Params IsNot Nothing Then
            Dim xPa As New Data.Data_ParametrCollection
            For Each CurParam In Params
                xPa.Add(CurParam.ParametrName, CurParam.DataType, CurParam.Value, CurParam.ISNull, 0)
            Next
            Return WS_ExecuteNonquery(MeForm, CommandText, xPa, IS_Error_Box)
        Else
            Return WS_ExecuteNonquery(MeForm, CommandText, Nothing, IS_Error_Box)
        End If


    End Function

    Public Function ExecuteNonquery(ByVal MeForm As Object, ByVal CommandText As String, ByVal xPa As Data.Databank.RALVELIN_ParametrCollection, Optional ByVal IS_Error_Box As Boolean = True) As Boolean
        If xPa IsNot Nothing Then
            Dim xxx As New Data.Data_ParametrCollection
            For Each CurParam In xPa.Params
                xxx.Add(CurParam.ParametrName, CurParam.DataType, CurParam.Value, CurParam.ISNull, 0)
            Next
            Return WS_ExecuteNonquery(MeForm, CommandText, xxx, IS_Error_Box)
        Else
            Return WS_ExecuteNonquery(MeForm, CommandText, Nothing, IS_Error_Box)

        End If
    End Function

    Public Function Open_Data(ByVal MeForm As Object, ByRef Data_Table As DataTable, ByVal QueryString As String, Optional ByVal IS_Error_Box As Boolean = True) As Boolean
        Return WS_Open_Data(MeForm, Data_Table, QueryString, Nothing, IS_Error_Box)
    End Function
    Public Function Open_Data(ByVal MeForm As Object, ByRef Data_Table As DataTable, ByVal QueryString As String, ByVal Params() As Data.Databank.RALVELIN_Parametr, Optional ByVal IS_Error_Box As Boolean = True) As Boolean
        Return WS_Open_Data(MeForm, Data_Table, QueryString, Params, IS_Error_Box)
    End Function

    Public Function Open_Data(ByVal MeForm As Object, ByRef Data_Set As DataSet, ByVal QueryString As String, Optional ByVal Params() As Data.Databank.RALVELIN_Parametr = Nothing,
                              Optional Name_Table As String = "DB") As Boolean

        Return WS_Open_Data(MeForm, Data_Set, QueryString, Params, Name_Table)

    End Function

    Public Function FillComboBox(ByVal MeForm As Object, ByRef Combox As ComboBox, ByVal QueryString As String, Optional ByVal Cleare_All As Boolean = False, Optional ByVal Selectd_Index As Integer = -1) As Boolean

        Try

            Dim Data_Set As New DataSet
            Open_Data(MeForm, Data_Set, QueryString, Nothing, 1256)
            Combox.Tag = Nothing
            If Cleare_All = True Then Combox.Items.Clear()
            For Count_i As Integer = 0 To Data_Set.Tables(0).Rows.Count - 1
                Combox.Items.Add(Data_Set.Tables(0).Rows(Count_i).Item(0).ToString)
                If Data_Set.Tables(0).Columns.Count > 1 Then Combox.Tag &= "" & Data_Set.Tables(0).Rows(Count_i).Item(1).ToString & 1264
            Next Count_i
            If Selectd_Index > -1 Then
                If Combox.Items.Count > Selectd_Index - 0 Then Combox.SelectedIndex = Selectd_Index
            End If

            FillComboBox = True
        Catch ex As Exception

            E_Error.Error_Box(ex, MeForm)
            FillComboBox = False
        End Try

    End Function

    Public Function Find_Data(ByVal MeForm As Object, ByVal QueryString As String) As Object
        Return WS_Find_Data(MeForm, QueryString, Nothing, Nothing)
    End Function
    Public Function Find_Data(ByVal MeForm As Object, ByVal QueryString As String, ByVal Params() As Data.Databank.RALVELIN_Parametr) As Object
        Return WS_Find_Data(MeForm, QueryString, Params, Nothing)
    End Function

    Public Function Find_Dual_Data_Param(ByVal MeForm As Object, ByVal Params() As Data.Databank.RALVELIN_Parametr, ByVal QueryString As String,
               Optional ByRef fld1 As Object = Nothing, Optional ByRef fld2 As Object = Nothing,
               Optional ByRef fld3 As Object = Nothing, Optional ByRef fld4 As Object = Nothing,
               Optional ByRef fld5 As Object = Nothing) As Object

        Dim xAy As New List(Of Object)
        Dim OBJ As Object = WS_Find_Data(MeForm, QueryString, Params, xAy)
        If xAy.Count > 0 Then fld1 = xAy(0)
        If xAy.Count > 1 Then fld2 = xAy(1)
        If xAy.Count > 2 Then fld3 = xAy(2)
        If xAy.Count > 3 Then fld4 = xAy(3)
        If xAy.Count > 4 Then fld5 = xAy(4)
        Return OBJ

    End Function
    Public Function Find_Dual_Data(ByVal MeForm As Object, ByVal QueryString As String,
               Optional ByRef fld1 As Object = Nothing, Optional ByRef fld2 As Object = Nothing,
               Optional ByRef fld3 As Object = Nothing, Optional ByRef fld4 As Object = Nothing,
               Optional ByRef fld5 As Object = Nothing) As Object

        Return Find_Dual_Data_Param(MeForm, Nothing, QueryString, fld1, fld2, fld3, fld4, fld5)


    End Function

    Public Function Max_Data(ByVal MeForm As Object, ByVal Name_Table As String, ByVal Name_Column As String, Optional ByVal isMin As Integer = 1) As Double
        Dim Max_Code As Double = Val(WS_Find_Data(MeForm, 1272 & Name_Column & 1312 & Name_Table, Nothing, Nothing))
        Max_Code += 1
        If Max_Code = 1 Then Max_Code = isMin
        Return Max_Code
    End Function

    Public Function New_Find_Code(ByVal MeForm As Object, ByRef TXT As Textbox, ByVal Name_Table As String, ByVal Name_Column As String) As Boolean
        Dim xPa As New Data.Databank.RALVELIN_ParametrCollection
        xPa.Add(Name_Column, SqlDbType.BigInt, Val(TXT.Text), False, 0)
        If Val(WS_Find_Data(MeForm, 1336 & Name_Column & 1354 & Name_Table & 1370 & Name_Column & 1388, xPa.Params, Nothing)) <> 0 Then
            If E_Error.MDL_MsgBox(1420, Noe_Msgbox.vbYesNo, 1514, Noe_Button.vbYesDefault) = MsgBoxResult.Yes Then
                TXT.Text = Max_Data(MeForm, Name_Table, Name_Column, 1)
                Return 0
            Else
                Return 1
            End If
        Else
            Return 0
        End If
    End Function

    Public Function MsgBox_Delete(ByVal MeForm As Object, ByVal NameTable As String, ByVal NameField As String, ByVal Val_Data As String, Optional ByVal AndSql As String = "",
                                  Optional ByVal Matn As String = "", Optional ByVal is_MsgBox As Boolean = True, Optional ByVal IS_IN_SQL As Boolean = False) As Boolean

        If Matn = Nothing Then Matn = 1536 & Val_Data & 1578
        If is_MsgBox = True Then If E_Error.MDL_MsgBox(Matn, Noe_Msgbox.vbRetryCancel, 1594, Noe_Button.vbYesDefault) <> MsgBoxResult.Yes Then Return 0
        Dim Exsp As Exception = Nothing
        Dim SqlDel As String
        SqlDel = ""
        If IS_IN_SQL = False Then
            SqlDel = 1604 & NameTable & 1370 & NameField & 1120 & Val_Data & 1128 & AndSql
        Else
            SqlDel = 1604 & NameTable & 1370 & NameField & 1632 & Val_Data & 1646 & AndSql
        End If

        If WS_ExecuteNonquery(MeForm, SqlDel, Nothing, True) Then
            E_Public.User_Log([Public].User.ZS_User_Log.Delete_Em, Val_Data, MeForm._Name & 1666 & NameTable)
            Return 1
        Else
            Return 0
        End If

    End Function

    Public Function Check_Server(ByVal MyUrl As String) As Boolean
        Return WS_Check_Server(MyUrl)
    End Function

    Public Function RENMENO(ByVal MeForm As Object, ByRef DGW As DataGridView, ByVal SqlStr_RENMENO As String, Optional ByVal cBed As Integer = -1, Optional ByVal cBes As Integer = -1) As Boolean
        Try
            Dim Data_Table As DataTable
            Data_Table = New DataTable

            If (Open_Data(MeForm, Data_Table, E_Public.ConvertCharArabicToPersian(SqlStr_RENMENO), True)) = 0 Then Return 0

            DGW.DataSource = Nothing
            DGW.DataSource = Data_Table
            If cBed <> -1 Then
                DGW.Columns(cBed).DefaultCellStyle.NullValue = 0
                DGW.Columns(cBed).DefaultCellStyle.Format = 1672
                DGW.Columns(cBed).DefaultCellStyle.ForeColor = ColorTranslator.FromWin32(10030603)
            End If
            If cBes <> -1 Then
                DGW.Columns(cBes).DefaultCellStyle.NullValue = 0
                DGW.Columns(cBes).DefaultCellStyle.Format = 1672
                DGW.Columns(cBes).DefaultCellStyle.ForeColor = ColorTranslator.FromWin32(164)
            End If
            Return 1
        Catch ex As Exception
            E_Error.Error_Box(ex, MeForm, True, 1714)

            Return 0
        End Try
    End Function

    Public Function Get_Code_Tektrar(ByVal Meform As Object, ByRef TXT As String, ByVal Name_Table As String, ByVal Name_Column As String, ByVal Value As Long) As Boolean
        Dim xxx As Long = Val(Find_Data(Meform, 1336 & Name_Column & 1354 & Name_Table & 1370 & Name_Column & 1736 & Val(TXT) & 1012 & Name_Column & 1742 & Value))
        If xxx = 0 Then
            Return True
        End If

        xxx = Max_Data(Meform, Name_Table, Name_Column, 1)
        If E_Error.MDL_MsgBox(1750 & TXT & 1760 & xxx & 1820, Noe_Msgbox.vbYesNo, Meform._Name, Noe_Button.vbYesDefault) = MsgBoxResult.Yes Then
            TXT = xxx
            Return True
        Else
            Return False
        End If

    End Function

    Public Function Find_Trkrari(ByVal Meform As Object, ByVal Name_Table As String, ByVal Name_Code As String, ByVal Code_Data As Long, ByVal Fild_Name As String, ByVal Fild_Data As String) As Boolean


        If Trim(Fild_Data) = "" Then Return False
        If Fild_Data = "1850" Then Return False

        Dim dtr As New DataTable
        If Open_Data(Meform, dtr, 1336 & Name_Code & 1214 & Fild_Name & 1354 & Name_Table & 1370 & Fild_Name & 1856 & Fild_Data & 1868 & Name_Code & 1884 & Code_Data, True) = False Then Return True

        If dtr.Rows.Count > 0 Then
            Dim Code As String = Nothing
            For jjj As Integer = 0 To dtr.Rows.Count - 1
                Code &= 1128 & dtr.Rows(jjj)(0) & 1666 & dtr.Rows(jjj)(1) & 1264
            Next

            If E_Error.MDL_MsgBox(1894 & Fild_Data & 1938 & dtr.Rows.Count & 1950 & Code & 2008, Noe_Msgbox.vbYesNo, Meform._Name, Noe_Button.vbYesDefault) = MsgBoxResult.Yes Then
                Return False
            Else
                Return 1
            End If
        Else
            Return False
        End If


    End Function


End Class
