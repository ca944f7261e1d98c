Imports RALVELIN.Data

Namespace Global.RALVELIN.EMVC

    Partial Public Class EMVC

        ''' <summary>
        ''' One column of a record class: its database name (a plain column name, or an SQL
        ''' expression for a computed list column), caption, type, length, required flag, the
        ''' list role (List_View_Type) and, for a key into another table or pick list, that
        ''' table's Table_Type code or the Noe_Child list. Value holds the column's value for
        ''' the record loaded or being saved.
        ''' </summary>
        Public Class V_Object

            ''' <summary>Column kinds as the record classes name them; Sql_Type maps them to SqlDbType.</summary>
            Public Enum DataType
                [String]
                [Com_Table]
                [Str]
                [Memo_Str]
                [Integer]
                [Data_Docs]
                [insert]
                [kosurater_shamsi_tarikh]
                [Combobox]
                [yy_Month_DD_HH24_MI_SS]
                [BigInt]
                [Date_Shamsi]
                [Int]
                [NVarchar]
                [DateTime]
                [Date]
                [Byte]
                [Double]
                [String_List]
                [Shamsi_Date]
                [Time]
                [Varchar]
                [Number]
                [PersionDate]
                [Text]
                [Numeric]
                [Date_Time]
                [Mobile]
                [Date_Date]
                [Integer_Key]
                [String_Nvachar]
                [String_Miladi]
                [Numeric_18_0]
                [Numeric_3_0]
                [Short_Date]
                [ONE_VAL]
                [DATE_]
                [CHK_Str_T]
                [GROUP]
                [TEL]
                [NUM_Str]
                [GPS_Map]
                [NUM]
                [Img]
                [STATUS]
                [DATE_T]
                [Guid_Action]
                [Number_Separator]
                [Boolean]
                [Code]
                [Date_Miladi]
                [String_Unlimited]
                [Decimal]
                [Combo]
                [Checkbox]
                [Number_Int]
                [Date_Day]
                [BGM]
                [Currency]
                [Mony]
                [Number_String]
                [Dec]
                [Char]
                [Enum_]
                [Dt_Integer]
                [Dt_Date]
                [Dt_String]
                [Dt_Int_List]
                [Dt_Money]
                [Dt_Int_VarChar]
                [Dt_DateTime]
                [Bit]
                [Price]
                [Binary]
                [Date_Time_Now]
                [United_Mony]
                [Date_Persian]
                [Phone]
                [Money]
                [Tree]
                [DateTime_Persian]
                [bedehkar]
                [DatePersian]
                [Var]
                [List]
                [STR_INT]
                [STR_STR]
                [Tell]
                [CodePosty]
                [Image]
                [BOOL]
                [GEOGRAPHY]
                [TINY]
                [ShamsiDate]
                [MiladiDateTime]
                [Varchar_Language]
                [Tinyint]
                [_Long]
                [_Date]
                [_Int]
                [_String]
                [_DateTime]
                [Picture]
                [Real]
                [Strs]
                [Mobile_Phone]
                [Text_Area]
                [Map]
                [FK]
                [DateTim]
                [TYP_Int]
                [TYP_ObjectIdCombo]
                [TYP_String]
                [TYP_UserCode]
                [String_]
                [Boolean_]
                [Fk_Int32]
                [Intiger]
                [User_Code]
                [SmallInt]
                [SMS_I_Pn]
                [tPrimaryKey]
                [tMobile]
                [tText]
                [tPDate]
                [tTime]
                [tFK]
                [tBoolean]
                [tNumber]
                [Counter]
            End Enum

            ''' <summary>Where a column shows (list, form, report); IS_List / IS_Print read it.</summary>
            Public Enum List_View_Type
                [Show]
                [Both]
                [Detail_View_Only]
                [_Browse]
                [_Browse_AND_List]
                [Hide]
                [Just_Form]
                [Just_Report]
                [No_Show]
                [Text_Box]
                [Label]
                [Combo_Box]
                [Drop_Down]
                [Field]
                [View]
                [Coding]
                [Save_1_View]
                [On_ListView]
                [Off_ListView]
                [On_Set]
                [Show_In_Detail]
                [None]
                [LookUp_ID_Where_0_1]
                [List_View_CheckBox]
                [_Grid]
                [_Grid__Hide]
                [_Setting]
                [View_2_Dynamic]
                [View_3_Carbord]
                [Master_1]
                [View_4_Group]
                [View_5_Group]
                [TextBox]
                [TextBox_Lookup]
                [ComboBox]
                [Search_Full_Input]
                [Normal]
                [PluS_Nmenu_Dynamic_shart]
                [Non_Grid]
                [Non_Grid_Formula]
                [Frist_Cel]
                [Main]
                [Last_Cel]
                [Is_Details]
                [Is_List]
                [Is_Button]
                [Show_No_Column]
                [Show_And_Enabled]
                [Grid]
                [Right]
                [Lv_Show]
                [Lv_Only_List]
                [Lv_Hide]
                [Lv_None]
                [Lv_Only_Report]
                [Khali]
                [Naghd]
                [Tolid]
                [Caption]
                [Edit_Only]
                [Small_List]
                [Complete_List]
                [Tree_View]
                [Detail]
                [ID]
                [text]
                [Merge]
                [Text_Area]
                [Main_List]
                [Include_List]
                [name_Form]
                [Form]
                [MaxView]
                [MinView]
                [MedViewFull]
                [In_list]
                [_List]
                [OFF]
                [ON]
                [Combo_Name]
                [Edit]
                [_MasterReplication]
                [_Detailes_Report]
                [_Non]
                [Show_In_List]
                [Show_In_Form]
                [Hidden]
                [Insert_Edit]
                [Combo]
                [Dont_Show_Column]
                [Show_Column_Replace_Value_]
                [Dont_Show]
                [Show_Column]
                [Int32]
                [No_View]
                [Password]
                [Code]
                [Program]
                [user]
                [Create]
                [List_View]
                [Empty]
                [Sub_Photo]
            End Enum

            Public DB_Name As String
            Public Caption As String
            Public Value As Object
            Public xDataType As DataType
            Public Max_Len As Integer
            Public IS_Required As Boolean
            Public xList_View_Type As List_View_Type
            ''' <summary>True for a key into another table or pick list (shows its lookup text in lists).</summary>
            Public IS_Foreign As Boolean
            ''' <summary>Table_Type code of the table, or the Noe_Child list number.</summary>
            Public Foreign_Key As Integer
            ''' <summary>True when Foreign_Key is a Noe_Child pick list (SUB_Child rows) rather than a table.</summary>
            Public IS_Child As Boolean
            Public Is_Combo As Boolean

            ''' <summary>Form A: a column.</summary>
            Public Sub New(ByVal DB_Name As String, Optional ByVal Caption As String = Nothing, Optional ByVal DataType As DataType = V_Object.DataType.String, Optional ByVal Max_Len As Integer = 0, Optional ByVal IS_Required As Boolean = False, Optional ByVal List_View_Type As List_View_Type = V_Object.List_View_Type.Show)
                Me.DB_Name = DB_Name
                Me.Caption = Caption
                Me.xDataType = DataType
                Me.Max_Len = Max_Len
                Me.IS_Required = IS_Required
                Me.xList_View_Type = List_View_Type
            End Sub

            ''' <summary>
            ''' Form B: a key into another table (Foreign_Key an Integer Table_Type code) or into a
            ''' pick list (Foreign_Key a Noe_Child member). Its type defaults to Com_Table for a
            ''' table and Int for a pick list.
            ''' </summary>
            Public Sub New(ByVal DB_Name As String, ByVal Caption As String, Optional ByVal IsForeign As Boolean = True, Optional ByVal Foreign_Key As Object = Nothing, Optional ByVal List_View_Type As List_View_Type = V_Object.List_View_Type.Show, Optional ByVal Is_Combo As Boolean = False, Optional ByVal DataType As DataType = CType(-1, V_Object.DataType))
                Me.DB_Name = DB_Name
                Me.Caption = Caption
                Me.IS_Foreign = IsForeign
                Me.xList_View_Type = List_View_Type
                Me.Is_Combo = Is_Combo
                If Foreign_Key IsNot Nothing Then
                    Me.IS_Child = Foreign_Key.GetType.IsEnum AndAlso Foreign_Key.GetType.Name = "Noe_Child"
                    Me.Foreign_Key = CInt(Foreign_Key)
                End If
                If DataType <> CType(-1, V_Object.DataType) Then
                    Me.xDataType = DataType
                Else
                    Me.xDataType = If(IS_Child OrElse Foreign_Key Is Nothing, V_Object.DataType.Int, V_Object.DataType.Com_Table)
                End If
            End Sub

            ''' <summary>A key column given without caption: (DB_Name, IsForeign, Foreign_Key).</summary>
            Public Sub New(ByVal DB_Name As String, ByVal IsForeign As Boolean, ByVal Foreign_Key As Object)
                Me.New(DB_Name, Nothing, IsForeign, Foreign_Key)
            End Sub

            ''' <summary>A plain column known by name only.</summary>
            Public Sub New(ByVal DB_Name As String)
                Me.DB_Name = DB_Name
                Me.xList_View_Type = V_Object.List_View_Type.Show
            End Sub

            ''' <summary>The column name (the key name where a class reads Z_Name_PK from its key column).</summary>
            Public ReadOnly Property Name As String
                Get
                    Return DB_Name
                End Get
            End Property

            ''' <summary>Value with a database NULL given as Nothing.</summary>
            Public ReadOnly Property Value_NotNull As Object
                Get
                    If IsDBNull(Value) Then Return Nothing
                    Return Value
                End Get
            End Property

            ''' <summary>Table_Type code of the table this key points to (0 for pick lists and plain columns).</summary>
            Public ReadOnly Property Z_Type As Integer
                Get
                    If IS_Child Then Return 0
                    Return Foreign_Key
                End Get
            End Property

#Region "Roles"
            ''' <summary>True when DB_Name is a plain column name (not an expression): only those are saved.</summary>
            Public ReadOnly Property IS_Column As Boolean
                Get
                    Return DB_Name <> Nothing AndAlso System.Text.RegularExpressions.Regex.IsMatch(DB_Name, "^[\p{L}_][\p{L}\p{N}_]*$")
                End Get
            End Property

            ''' <summary>Columns shown in lists and never saved.</summary>
            Public ReadOnly Property IS_List_Only As Boolean
                Get
                    Select Case xList_View_Type
                        Case List_View_Type.Include_List, List_View_Type.Lv_Only_List, List_View_Type.Lv_Only_Report
                            Return True
                    End Select
                    Return False
                End Get
            End Property

            ''' <summary>False for the roles that keep a column out of lists (hidden, form-only, report-only, edit-only).</summary>
            Public ReadOnly Property IS_List As Boolean
                Get
                    Select Case xList_View_Type
                        Case List_View_Type.Hide, List_View_Type.Hidden, List_View_Type.Lv_Hide, List_View_Type._Grid__Hide, List_View_Type.No_View,
                             List_View_Type.Off_ListView, List_View_Type.Dont_Show_Column, List_View_Type.Dont_Show, List_View_Type.Show_No_Column,
                             List_View_Type.No_Show, List_View_Type.Lv_None, List_View_Type.None, List_View_Type._Non, List_View_Type.Non_Grid,
                             List_View_Type.Non_Grid_Formula, List_View_Type.OFF, List_View_Type.Just_Form, List_View_Type.Form, List_View_Type.Show_In_Form,
                             List_View_Type.Edit_Only, List_View_Type.Edit, List_View_Type.Insert_Edit, List_View_Type.Create, List_View_Type.Password,
                             List_View_Type.Just_Report, List_View_Type.Lv_Only_Report, List_View_Type._Detailes_Report, List_View_Type.Show_In_Detail,
                             List_View_Type.Detail_View_Only, List_View_Type.Detail, List_View_Type.Is_Details, List_View_Type.name_Form,
                             List_View_Type._Setting, List_View_Type.Program, List_View_Type.user, List_View_Type.Empty
                            Return False
                    End Select
                    Return True
                End Get
            End Property

            ''' <summary>Printed in reports: list columns and the report-only roles.</summary>
            Public ReadOnly Property IS_Print As Boolean
                Get
                    Select Case xList_View_Type
                        Case List_View_Type.Just_Report, List_View_Type.Lv_Only_Report, List_View_Type._Detailes_Report
                            Return True
                    End Select
                    Return IS_List
                End Get
            End Property

            ''' <summary>The update-time column, written as GETDATE() by the save statement.</summary>
            Public ReadOnly Property IS_Now As Boolean
                Get
                    Return String.Equals(DB_Name, "Date_Update", StringComparison.OrdinalIgnoreCase) OrElse xDataType = V_Object.DataType.Date_Time_Now
                End Get
            End Property

            Friend ReadOnly Property IS_Mobile As Boolean
                Get
                    Select Case xDataType
                        Case V_Object.DataType.Mobile, V_Object.DataType.tMobile, V_Object.DataType.Mobile_Phone
                            Return True
                    End Select
                    Return False
                End Get
            End Property

            Friend ReadOnly Property IS_Tel As Boolean
                Get
                    Select Case xDataType
                        Case V_Object.DataType.TEL, V_Object.DataType.Tell, V_Object.DataType.Phone
                            Return True
                    End Select
                    Return IS_Mobile
                End Get
            End Property
#End Region

#Region "SQL types"
            ''' <summary>The parameter type of the column.</summary>
            Public ReadOnly Property Sql_Type As SqlDbType
                Get
                    Select Case xDataType.ToString.ToLowerInvariant
                        Case "bit", "boolean", "boolean_", "bool", "tboolean", "checkbox"
                            Return SqlDbType.Bit
                        Case "tinyint", "tiny", "byte"
                            Return SqlDbType.TinyInt
                        Case "smallint"
                            Return SqlDbType.SmallInt
                        Case "bigint", "_long"
                            Return SqlDbType.BigInt
                        Case "int", "integer", "_int", "intiger", "number_int", "dt_integer", "typ_int", "fk_int32", "fk", "tfk", "integer_key",
                             "tprimarykey", "code", "counter", "combo", "combobox", "typ_objectidcombo", "list", "dt_int_list", "status", "enum_",
                             "user_code", "typ_usercode", "com_table", "number", "tnumber", "insert", "one_val", "bgm", "sms_i_pn", "str_int"
                            Return SqlDbType.Int
                        Case "decimal", "dec", "numeric", "numeric_3_0", "numeric_18_0", "number_separator", "group"
                            Return SqlDbType.Decimal
                        Case "money", "mony", "dt_money", "currency", "united_mony", "price", "bedehkar"
                            Return SqlDbType.Money
                        Case "real"
                            Return SqlDbType.Real
                        Case "double"
                            Return SqlDbType.Float
                        Case "datetime", "date_time", "_datetime", "datetim", "dt_datetime", "date_time_now", "date_t", "miladidatetime",
                             "yy_month_dd_hh24_mi_ss", "time", "ttime", "date_miladi"
                            Return SqlDbType.DateTime
                        Case "binary", "image", "img", "picture", "data_docs"
                            Return SqlDbType.VarBinary
                        Case "guid_action"
                            Return SqlDbType.UniqueIdentifier
                    End Select
                    Return SqlDbType.NVarChar
                End Get
            End Property

            ''' <summary>True for the Shamsi date kinds, kept as 'yyyy/mm/dd' text.</summary>
            Private ReadOnly Property IS_Shamsi As Boolean
                Get
                    Select Case xDataType.ToString.ToLowerInvariant
                        Case "date", "date_", "_date", "date_shamsi", "date_persian", "datepersian", "persiondate", "shamsi_date", "shamsidate",
                             "kosurater_shamsi_tarikh", "tpdate", "dt_date", "date_date", "date_day", "datetime_persian", "short_date"
                            Return True
                    End Select
                    Return False
                End Get
            End Property

            ''' <summary>Column type for CREATE TABLE.</summary>
            Public ReadOnly Property SQL_Type_Text As String
                Get
                    Select Case Sql_Type
                        Case SqlDbType.NVarChar
                            If IS_Shamsi Then Return "NVARCHAR(10)"
                            Return "NVARCHAR(" & If(Max_Len > 0, CStr(Max_Len), "MAX") & ")"
                        Case SqlDbType.VarBinary
                            Return "VARBINARY(MAX)"
                        Case SqlDbType.Decimal
                            Return "DECIMAL(18, 3)"
                        Case SqlDbType.UniqueIdentifier
                            Return "UNIQUEIDENTIFIER"
                    End Select
                    Return Sql_Type.ToString.ToUpperInvariant
                End Get
            End Property
#End Region

#Region "SQL text"
            ''' <summary>The column as written in a select list: bracketed name, or the expression.</summary>
            Public ReadOnly Property Col_SQL As String
                Get
                    If IS_Column Then Return EMVC.Br(DB_Name)
                    Return DB_Name
                End Get
            End Property

            ''' <summary>Value written by the save statement: GETDATE() for the update time, else @DB_Name.</summary>
            Friend ReadOnly Property Save_Value As String
                Get
                    If IS_Now Then Return "GETDATE()"
                    Return "@" & DB_Name
                End Get
            End Property

            ''' <summary>
            ''' Adds "@DB_Name" with this column's type and length, and keeps the value in Value.
            ''' ISNull sends Nothing (and a 0 key) as NULL.
            ''' </summary>
            Public Sub Set_Param(ByVal Params As Databank.RALVELIN_ParametrCollection, Optional ByVal Value As Object = Nothing, Optional ByVal ISNull As Boolean = False)
                Me.Value = Value
                Params.Add("@" & DB_Name, Sql_Type, Value, ISNull, If(Sql_Type = SqlDbType.NVarChar, Max_Len, 0))
            End Sub

            ''' <summary>
            ''' "col = @col" for a WHERE or SET list. Pish (AND, OR, a comma) is put before it with
            ''' a leading space; Amal is the operator (" = ", " Like ").
            ''' </summary>
            Public Function DB_Name_Param(Optional ByVal Pish As String = Nothing, Optional ByVal Amal As String = " = ") As String
                If Amal = Nothing OrElse Amal.Trim = "" OrElse Amal.Trim = "@" Then Amal = " = "
                Return If(Pish <> Nothing, " " & Pish.Trim & " ", "") & Col_SQL & Amal & "@" & DB_Name
            End Function

            ''' <summary>Pish followed by "col AS [caption]" for a select list.</summary>
            Public Function DB_Name_Cpation(Optional ByVal Pish As String = Nothing) As String
                Return Pish & " " & Col_SQL & " AS " & EMVC.Br(If(Caption <> Nothing, Caption, DB_Name))
            End Function

            ''' <summary>Pish followed by the pick-list text of the column, named by its caption.</summary>
            Public Function DB_Name_Child(Optional ByVal Pish As String = Nothing) As String
                Return Pish & " dbo.Get_Child(" & Col_SQL & ") AS " & EMVC.Br(If(Caption <> Nothing, Caption, DB_Name))
            End Function

            ''' <summary>Pish followed by the column's time as HH:mm, named by its caption.</summary>
            Public Function DB_Name_ToTime(Optional ByVal Pish As String = Nothing) As String
                Return Pish & " dbo.Get_Time_S(" & Col_SQL & ") AS " & EMVC.Br(If(Caption <> Nothing, Caption, DB_Name))
            End Function

            ''' <summary>
            ''' Report filters. Their text goes into a view (which takes no parameters), so the
            ''' value is written as an SQL literal: " AND col = v".
            ''' </summary>
            Public Function Set_RPT_Param(ByVal Value As Object) As String
                Return " AND " & Col_SQL & " = " & Literal(Value)
            End Function

            ''' <summary>" AND col LIKE N'%text%'".</summary>
            Public Function Set_RPT_Param_Like(ByVal Value As Object) As String
                Return " AND " & Col_SQL & " LIKE N'%" & CStr(If(Value, "")).Replace("'", "''") & "%'"
            End Function

            ''' <summary>" AND col IN (a,b,...)" from a comma separated list; nothing for an empty list.</summary>
            Public Function Set_RPT_Param_In(ByVal Values As Object) As String
                Dim Items = CStr(If(Values, "")).Split(","c).Select(Function(s) s.Trim).Where(Function(s) s <> "").Select(Function(s) Literal(s)).ToArray
                If Items.Length = 0 Then Return ""
                Return " AND " & Col_SQL & " IN (" & String.Join(",", Items) & ")"
            End Function

            ''' <summary>Pish followed by [Prefix]col BETWEEN a AND b.</summary>
            Public Function Set_RPT_Between(ByVal Value_1 As Object, ByVal Value_2 As Object, Optional ByVal Pish As String = " AND ", Optional ByVal Prefix As String = Nothing) As String
                Dim C As String = If(Prefix <> Nothing AndAlso IS_Column, Prefix & EMVC.Br(DB_Name), Col_SQL)
                Return Pish & C & " BETWEEN " & Literal(Value_1) & " AND " & Literal(Value_2)
            End Function

            ''' <summary>Value as an SQL literal of this column's kind.</summary>
            Private Function Literal(ByVal V As Object) As String
                If V Is Nothing OrElse IsDBNull(V) Then Return "NULL"
                Select Case Sql_Type
                    Case SqlDbType.Int, SqlDbType.BigInt, SqlDbType.SmallInt, SqlDbType.TinyInt, SqlDbType.Bit, SqlDbType.Decimal, SqlDbType.Money, SqlDbType.Real, SqlDbType.Float
                        Return Val(CStr(V)).ToString(Globalization.CultureInfo.InvariantCulture)
                End Select
                If TypeOf V Is Date Then Return "'" & CDate(V).ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "'"
                Return "N'" & CStr(V).Replace("'", "''") & "'"
            End Function
#End Region

        End Class

    End Class

End Namespace
