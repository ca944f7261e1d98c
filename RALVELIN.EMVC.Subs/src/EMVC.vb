Imports System.Reflection
Imports System.Text.RegularExpressions
Imports RALVELIN.Data

Namespace Global.RALVELIN.EMVC

    ''' <summary>
    ''' Base of every record class (Cls_*). A record class describes one table: its name, key,
    ''' captions and one V_Object per column (declared as public properties, read here by
    ''' reflection in declaration order). From that description this class builds the T-SQL the
    ''' forms run: the load query (Select_SQL + Load_From_DB), the save statement
    ''' (Data_Save_SQL, values as @parameters), the list query (RENMENO_SQL) and the report query.
    ''' Table names are used as given (they may be "#TMP", a view or "name AS alias"); column
    ''' names are bracketed when they are plain names, and used as written when they are
    ''' expressions (computed columns).
    ''' </summary>
    Partial Public Class EMVC

        Public Z_Name_Table As String
        Public Z_Name_PK As String
        Public Z_Caption As String
        ''' <summary>Column that names a row (the default search column and the lookup text of a foreign key).</summary>
        Public Z_Name_Caption As String
        Public Z_Name_Form As String
        ''' <summary>Table_Type code of the record (the key of Load_Class and of foreign keys).</summary>
        Public Z_Type As Integer
        ''' <summary>Table_Type code of the record's sub report; 0 when none.</summary>
        Public Z_Type_SUB As Integer
        ''' <summary>Extra " AND ..." conditions appended to the list query.</summary>
        Public Z_SQL_Option As String
        ''' <summary>Captions of the list columns summed as debit / credit.</summary>
        Public Z_Bed_Price() As String
        Public Z_Bes_Price() As String

        Public IS_Identity As Boolean
        Public IS_SMS As Boolean
        Public IS_EMail As Boolean
        Public IS_Print As Boolean
        Public IS_VOIP As Boolean
        Public IS_Editable As Boolean = True

        Public Sub New()
        End Sub

#Region "Columns"
        ''' <summary>
        ''' The record's V_Objects in declaration order (base class members first). Members left
        ''' Nothing are skipped.
        ''' </summary>
        Public Function List_Objects() As V_Object()
            Dim Result As New List(Of V_Object)
            For Each xName As String In Object_Names()
                Dim xObj As V_Object = Get_Object(xName)
                If xObj IsNot Nothing AndAlso Not Result.Contains(xObj) Then Result.Add(xObj)
            Next
            Return Result.ToArray
        End Function

        ''' <summary>Names of the public V_Object properties and fields, base class first.</summary>
        Private Function Object_Names() As List(Of String)
            Dim Chain As New List(Of Type)
            Dim T As Type = Me.GetType
            While T IsNot Nothing AndAlso T IsNot GetType(Object)
                Chain.Insert(0, T)
                T = T.BaseType
            End While
            Dim Names As New List(Of String)
            Dim Flags = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly
            For Each xT As Type In Chain
                Dim Members As New List(Of MemberInfo)
                Members.AddRange(xT.GetProperties(Flags).Where(Function(p) p.PropertyType Is GetType(V_Object) AndAlso p.GetIndexParameters.Length = 0))
                Members.AddRange(xT.GetFields(Flags).Where(Function(f) f.FieldType Is GetType(V_Object)))
                For Each M As MemberInfo In Members.OrderBy(Function(x) x.MetadataToken)
                    If Not Names.Contains(M.Name) Then Names.Add(M.Name)
                Next
            Next
            Return Names
        End Function

        Private Function Get_Object(xName As String) As V_Object
            Dim P As PropertyInfo = Me.GetType.GetProperty(xName, BindingFlags.Public Or BindingFlags.Instance)
            If P IsNot Nothing Then Return TryCast(P.GetValue(Me, Nothing), V_Object)
            Dim F As FieldInfo = Me.GetType.GetField(xName, BindingFlags.Public Or BindingFlags.Instance)
            If F IsNot Nothing Then Return TryCast(F.GetValue(Me), V_Object)
            Return Nothing
        End Function

        ''' <summary>True when the key is this column.</summary>
        Private Function Is_PK(xObj As V_Object) As Boolean
            Return Z_Name_PK <> Nothing AndAlso String.Equals(xObj.DB_Name, Z_Name_PK, StringComparison.OrdinalIgnoreCase)
        End Function

        ''' <summary>
        ''' Columns written by the save statement: real (plain-named) columns that are not
        ''' list-only and not the identity key.
        ''' </summary>
        Private Function Save_Objects() As List(Of V_Object)
            Return List_Objects.Where(Function(x) x.IS_Column AndAlso Not x.IS_List_Only AndAlso Not (IS_Identity AndAlso Is_PK(x))).ToList
        End Function

        ''' <summary>
        ''' Columns of the list: the key first, then the columns whose List_View_Type shows in a
        ''' list. F_Nms is a comma separated list of column names left out of the list.
        ''' </summary>
        Private Function List_Columns(Optional ByVal F_Nms As String = Nothing) As List(Of V_Object)
            Dim Skip As New List(Of String)
            If F_Nms <> Nothing Then
                For Each S As String In F_Nms.Split(","c)
                    If S.Trim <> "" Then Skip.Add(S.Trim.Trim("["c, "]"c).ToUpperInvariant)
                Next
            End If
            Dim Result As New List(Of V_Object)
            Dim All = List_Objects()
            Dim PK = All.FirstOrDefault(Function(x) Is_PK(x))
            If PK IsNot Nothing Then Result.Add(PK)
            For Each xObj In All
                If xObj Is PK OrElse Not Listable(xObj) OrElse Not xObj.IS_List Then Continue For
                If Skip.Contains(xObj.DB_Name.ToUpperInvariant) Then Continue For
                Result.Add(xObj)
            Next
            Return Result
        End Function

        ''' <summary>
        ''' A plain column, or an expression that can stand in a select list over this table: it
        ''' has a bracket, its brackets pair up, no two names stand side by side, it is no
        ''' sub-select of its own and it names no table but dbo or this one.
        ''' </summary>
        Private Function Listable(xObj As V_Object) As Boolean
            If xObj.IS_Column Then Return True
            Dim E As String = If(xObj.DB_Name, "").Trim
            If E = "" OrElse Not E.Contains("(") OrElse E.StartsWith("SELECT", StringComparison.OrdinalIgnoreCase) OrElse Regex.IsMatch(E, "\w\s+\w") Then Return False
            Dim Depth As Integer = 0
            For Each Ch As Char In E
                If Ch = "("c Then Depth += 1
                If Ch = ")"c Then Depth -= 1
                If Depth < 0 Then Return False
            Next
            If Depth <> 0 Then Return False
            For Each M As Match In Regex.Matches(E, "(?<![\w.\]])(\w+)\s*\.")
                Dim Q As String = M.Groups(1).Value
                If Not Q.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso Not Q.Equals(Table_Alias, StringComparison.OrdinalIgnoreCase) Then Return False
            Next
            Return True
        End Function

        ''' <summary>Name the main table's columns are qualified with ("tmp AS T" gives T).</summary>
        Private Function Table_Alias() As String
            Dim T As String = If(Z_Name_Table, "").Trim
            Dim I As Integer = T.LastIndexOf(" AS ", StringComparison.OrdinalIgnoreCase)
            If I >= 0 Then Return T.Substring(I + 4).Trim
            Return T
        End Function

        ''' <summary>Column expression qualified by the main table (plain names only).</summary>
        Private Function Col(xObj As V_Object) As String
            If xObj.IS_Column AndAlso Table_Alias() <> "" Then Return Table_Alias() & "." & Br(xObj.DB_Name)
            Return xObj.Col_SQL
        End Function

        Friend Shared Function Br(Name As String) As String
            Return "[" & Name.Replace("]", "]]") & "]"
        End Function

        Private Shared Function Alias_Of(Caption As String, DB_Name As String) As String
            Return Br(If(String.IsNullOrEmpty(If(Caption, "").Trim), DB_Name, Caption))
        End Function

        Private Function Where_Base() As String
            If Z_Name_PK = Nothing Then Return " WHERE 1 = 1"
            Return " WHERE " & Table_Alias() & "." & Br(Z_Name_PK) & " > 0"
        End Function
#End Region

#Region "Load"
        ''' <summary>"SELECT cols FROM table"; callers append their own WHERE.</summary>
        Public Function Select_SQL() As String
            Dim Cols = List_Objects.Where(Function(x) x.IS_Column).Select(Function(x) Br(x.DB_Name)).Distinct.ToArray
            If Cols.Length = 0 Then Return "SELECT * FROM " & Z_Name_Table
            Return "SELECT " & String.Join(", ", Cols) & " FROM " & Z_Name_Table
        End Function

        ''' <summary>Fills each V_Object's Value from the first row (columns matched by DB_Name, else by caption).</summary>
        Public Sub Load_From_DB(ByVal DBL As DataTable)
            If DBL Is Nothing OrElse DBL.Rows.Count = 0 Then Exit Sub
            Dim Row As DataRow = DBL.Rows(0)
            For Each xObj In List_Objects()
                If xObj.DB_Name <> Nothing AndAlso DBL.Columns.Contains(xObj.DB_Name) Then
                    xObj.Value = Row(xObj.DB_Name)
                ElseIf xObj.Caption <> Nothing AndAlso DBL.Columns.Contains(xObj.Caption) Then
                    xObj.Value = Row(xObj.Caption)
                End If
            Next
        End Sub
#End Region

#Region "Save"
        ''' <summary>
        ''' Code 0 (or none): INSERT of every saved column as @DB_Name (the identity key is left
        ''' to the table). Otherwise: UPDATE of the same columns WHERE key = @STID, or WHERE
        ''' key = @key when IS_STID is False. Date_Update is written as GETDATE(). Filds, when
        ''' given, limits the statement to those columns.
        ''' </summary>
        Public Function Data_Save_SQL(Optional ByVal Code_Data As Long = 0, Optional ByVal Filds As V_Object() = Nothing, Optional ByVal IS_STID As Boolean = True) As String
            Dim Objs = Save_Objects()
            If Filds IsNot Nothing Then Objs = Objs.Where(Function(x) Filds.Contains(x)).ToList
            If Code_Data = 0 Then
                Dim Names = Objs.Select(Function(x) Br(x.DB_Name))
                Dim Values = Objs.Select(Function(x) x.Save_Value)
                Return "INSERT INTO " & Z_Name_Table & " (" & String.Join(", ", Names) & ") VALUES (" & String.Join(", ", Values) & ")"
            End If
            Dim Sets = Objs.Where(Function(x) Not (IS_Identity AndAlso Is_PK(x))).Select(Function(x) Br(x.DB_Name) & " = " & x.Save_Value)
            Return "UPDATE " & Z_Name_Table & " SET " & String.Join(", ", Sets) & " WHERE " & Br(Z_Name_PK) & " = " & If(IS_STID, "@STID", "@" & Z_Name_PK)
        End Function

        ''' <summary>IS_All: every row of the table (e.g. a temp table); else the row WHERE key = @STID.</summary>
        Public Function Delete_SQL(Optional ByVal IS_All As Boolean = False) As String
            If IS_All Then Return "DELETE FROM " & Z_Name_Table
            Return "DELETE FROM " & Z_Name_Table & " WHERE " & Br(Z_Name_PK) & " = @STID"
        End Function

        ''' <summary>
        ''' Required-field check over the saved columns: False, with a message naming the first
        ''' required column whose Value is empty.
        ''' </summary>
        Public Function S_Data(ByRef Str_Out As String) As Boolean
            For Each xObj In Save_Objects()
                If Not xObj.IS_Required OrElse xObj.IS_Now Then Continue For
                Dim V As Object = xObj.Value
                If V Is Nothing OrElse IsDBNull(V) OrElse (TypeOf V Is String AndAlso CStr(V).Trim = "") Then
                    Str_Out = "لطفا مقدار را وارد نمایید: " & If(xObj.Caption <> Nothing, xObj.Caption, xObj.DB_Name)
                    Return False
                End If
            Next
            Str_Out = Nothing
            Return True
        End Function

        ''' <summary>Saved column names, comma separated, each as Prefix & name (for INSERT lists and MERGE).</summary>
        Public Function All_Filds(Optional ByVal Prefix As String = Nothing) As String
            Return String.Join(",", Save_Objects.Select(Function(x) Prefix & x.DB_Name))
        End Function

        ''' <summary>"A.col = B.col" for every saved column (for MERGE ... UPDATE SET).</summary>
        Public Function All_Filds_Update(ByVal Prefix_Target As String, ByVal Prefix_Source As String) As String
            Return String.Join(",", Save_Objects.Where(Function(x) Not Is_PK(x)).Select(Function(x) Prefix_Target & x.DB_Name & " = " & Prefix_Source & x.DB_Name))
        End Function
#End Region

#Region "List"
        ''' <summary>
        ''' The list query: key first, then the columns whose List_View_Type shows in a list, each
        ''' named by its caption; a foreign key also gets its lookup text as "عنوان caption".
        ''' TOP is put after SELECT (" TOP 50 "); text beginning with SELECT replaces the column
        ''' list. F_Nms: columns left out (comma separated names). F_T: extra select columns.
        ''' The text ends in a WHERE clause (plus Z_SQL_Option) so callers append " AND ...".
        ''' IS_Main is accepted for the callers that pass it and changes nothing.
        ''' </summary>
        Public Function RENMENO_SQL(Optional ByVal TOP As String = Nothing, Optional ByVal IS_Main As Boolean = False, Optional ByVal F_Nms As String = Nothing, Optional ByVal F_T As String = Nothing) As String
            Dim Head As String
            If TOP <> Nothing AndAlso TOP.TrimStart.StartsWith("SELECT ", StringComparison.OrdinalIgnoreCase) Then
                Head = TOP.TrimEnd
            Else
                Head = "SELECT" & If(TOP <> Nothing, " " & TOP.Trim, "") & " " & Select_List(List_Columns(F_Nms))
                If F_T <> Nothing AndAlso F_T.Trim <> "" Then Head &= If(F_T.TrimStart.StartsWith(","), " ", ", ") & F_T.Trim
            End If
            Return Head & " FROM " & Z_Name_Table & Where_Base() & Z_SQL_Option
        End Function

        ''' <summary>The report query: every printed column (and lookups), then the caller's " AND ..." filter.</summary>
        Public Function RENMENO_Report(Optional ByVal Filter_SQL As String = Nothing) As String
            Dim Cols As New List(Of V_Object)
            Dim All = List_Objects()
            Dim PK = All.FirstOrDefault(Function(x) Is_PK(x))
            If PK IsNot Nothing Then Cols.Add(PK)
            Cols.AddRange(All.Where(Function(x) x IsNot PK AndAlso Listable(x) AndAlso x.IS_Print))
            Return "SELECT " & Select_List(Cols) & " FROM " & Z_Name_Table & Where_Base() & Filter_SQL
        End Function

        Private Function Select_List(Cols As List(Of V_Object)) As String
            Dim Parts As New List(Of String)
            For Each xObj In Cols
                Parts.Add(Col(xObj) & " AS " & Alias_Of(xObj.Caption, xObj.DB_Name))
                Dim Look As String = Lookup_SQL(xObj)
                If Look <> Nothing Then Parts.Add(Look & " AS " & Br("عنوان " & If(xObj.Caption <> Nothing, xObj.Caption, xObj.DB_Name)))
            Next
            If Parts.Count = 0 Then Return "*"
            Return String.Join(", ", Parts)
        End Function

        ''' <summary>
        ''' Text of a foreign key: dbo.Get_Child for a pick list (Noe_Child); for a table key, the
        ''' Z_Name_Caption of the record class whose Z_Type is the key's table type.
        ''' </summary>
        Private Function Lookup_SQL(xObj As V_Object) As String
            If Not xObj.IS_Foreign OrElse Not xObj.IS_Column Then Return Nothing
            If xObj.IS_Child Then Return "dbo.Get_Child( " & Col(xObj) & ")"
            Dim Ref As EMVC = Find_Class(xObj.Foreign_Key)
            If Ref Is Nothing OrElse Ref.Z_Name_PK = Nothing OrElse Ref.Z_Name_Caption = Nothing OrElse Ref.Z_Name_Table = Nothing Then Return Nothing
            Return "(SELECT TOP 1 R." & Br(Ref.Z_Name_Caption) & " FROM " & Ref.Z_Name_Table & " R WHERE R." & Br(Ref.Z_Name_PK) & " = " & Col(xObj) & ")"
        End Function

        ''' <summary>
        ''' Fills the search combo with the list columns' captions. Noe_Fill 0 keeps the chosen
        ''' column when it is still there; otherwise the record's caption column (or the first)
        ''' is chosen.
        ''' </summary>
        Public Sub Fill_Find(ByVal CMB_Find As ComboBox, Optional ByVal Noe_Fill As Integer = 1, Optional ByVal F_Nms As String = Nothing)
            Dim Old As String = CMB_Find.Text
            CMB_Find.Items.Clear()
            Dim Cols = List_Columns(F_Nms)
            For Each xObj In Cols
                CMB_Find.Items.Add(If(xObj.Caption <> Nothing, xObj.Caption, xObj.DB_Name))
            Next
            If CMB_Find.Items.Count = 0 Then Exit Sub
            Dim I As Integer = -1
            If Noe_Fill = 0 Then I = CMB_Find.Items.IndexOf(Old)
            If I < 0 Then I = Cols.FindIndex(Function(x) Z_Name_Caption <> Nothing AndAlso String.Equals(x.DB_Name, Z_Name_Caption, StringComparison.OrdinalIgnoreCase))
            CMB_Find.SelectedIndex = Math.Max(I, 0)
        End Sub

        ''' <summary>
        ''' " AND col LIKE @STID" for a text column named by this caption (Type_Seach = VarChar),
        ''' " AND col = @STID" for others (Type_Seach = the column's type); "" when no list
        ''' column has this caption.
        ''' </summary>
        Public Function Find_SQL(ByVal Caption_Find As String, Optional ByRef Type_Seach As SqlDbType = SqlDbType.BigInt) As String
            Dim xObj = List_Columns().FirstOrDefault(Function(x) x.Caption = Caption_Find OrElse (x.Caption = Nothing AndAlso x.DB_Name = Caption_Find))
            If xObj Is Nothing OrElse Caption_Find = Nothing Then Return ""
            Select Case xObj.Sql_Type
                Case SqlDbType.NVarChar, SqlDbType.VarChar, SqlDbType.NChar, SqlDbType.Char, SqlDbType.NText, SqlDbType.Text
                    Type_Seach = SqlDbType.VarChar
                    Return " AND " & Col(xObj) & " LIKE @STID"
                Case Else
                    Type_Seach = xObj.Sql_Type
                    Return " AND " & Col(xObj) & " = @STID"
            End Select
        End Function
#End Region

#Region "Other lists"
        ''' <summary>Adds a "@column@" word per listed column to the SMS word list of this record.</summary>
        Public Sub Set_SMS_List(ByVal SMS As RALVELIN.Public.Magic_SMS)
            For Each xObj In List_Columns()
                If Not xObj.IS_Column OrElse xObj.Sql_Type = SqlDbType.VarBinary Then Continue For
                SMS.Add("@" & xObj.DB_Name & "@", SMS.Table_Name & "." & Br(xObj.DB_Name), If(xObj.Caption <> Nothing, xObj.Caption, xObj.DB_Name) & " " & SMS.Caption, " ")
            Next
        End Sub

        ''' <summary>
        ''' The record's numbers for the call window: five rows of (caption, number) in the order
        ''' telephone 1, telephone 2, fax, mobile, other. Mobiles go to row 3, other telephone
        ''' columns fill rows 0, 1, 2; what is left over goes to row 4.
        ''' </summary>
        Public Function Tel_List() As String(,)
            Dim Result(4, 1) As String
            Dim Free As New List(Of Integer)({0, 1, 2})
            Dim Mobile_Free As Boolean = True
            For Each xObj In List_Objects.Where(Function(x) x.IS_Tel)
                Dim Row As Integer
                If xObj.IS_Mobile AndAlso Mobile_Free Then
                    Row = 3 : Mobile_Free = False
                ElseIf Not xObj.IS_Mobile AndAlso Free.Count > 0 Then
                    Row = Free(0) : Free.RemoveAt(0)
                ElseIf Result(4, 1) = Nothing Then
                    Row = 4
                Else
                    Continue For
                End If
                Result(Row, 0) = xObj.Caption
                Result(Row, 1) = If(xObj.Value_NotNull Is Nothing, Nothing, CStr(xObj.Value_NotNull))
            Next
            Return Result
        End Function
#End Region

#Region "Developer text"
        ''' <summary>T-SQL CREATE TABLE for the record's real columns.</summary>
        Public Function Create_Table() As String
            Dim Lines As New List(Of String)
            For Each xObj In List_Objects.Where(Function(x) x.IS_Column AndAlso Not x.IS_List_Only)
                If Lines.Any(Function(l) l.StartsWith(Br(xObj.DB_Name) & " ")) Then Continue For
                Dim Line As String = Br(xObj.DB_Name) & " " & xObj.SQL_Type_Text
                If IS_Identity AndAlso Is_PK(xObj) Then Line &= " IDENTITY(1,1)"
                Line &= If(xObj.IS_Required OrElse Is_PK(xObj), " NOT NULL", " NULL")
                If xObj.IS_Now Then Line &= " DEFAULT GETDATE()"
                Lines.Add(Line)
            Next
            If Z_Name_PK <> Nothing Then Lines.Add("CONSTRAINT " & Br("PK_" & Z_Name_Table) & " PRIMARY KEY (" & Br(Z_Name_PK) & ")")
            Return "CREATE TABLE " & Z_Name_Table & " (" & vbCrLf & "    " & String.Join("," & vbCrLf & "    ", Lines) & vbCrLf & ")"
        End Function

        ''' <summary>Save lines for a form: one Set_Param per column, as the forms write them.</summary>
        Public Function Create_Save_Params() As String
            Dim Lines As New List(Of String)
            For Each xName In Object_Names()
                If Get_Object(xName) IsNot Nothing Then Lines.Add("xCls_Object." & xName & ".Set_Param(P, " & xName & ".Value)")
            Next
            Return String.Join(vbCrLf, Lines)
        End Function

        ''' <summary>Load lines for a form: one control = column value per column.</summary>
        Public Function Create_Load_Params() As String
            Dim Lines As New List(Of String)
            For Each xName In Object_Names()
                If Get_Object(xName) IsNot Nothing Then Lines.Add(xName & ".Value = xCls_Object." & xName & ".Value")
            Next
            Return String.Join(vbCrLf, Lines)
        End Function
#End Region

#Region "Record classes by Table_Type"
        Private Shared Class_List As Dictionary(Of Integer, EMVC)
        Private Shared Class_Asm_Count As Integer
        Private Shared ReadOnly Class_Lock As New Object

        ''' <summary>
        ''' A record class whose Z_Type is this table type, found among the loaded assemblies
        ''' that use this one (Nothing when none). Used for the lookup text of foreign keys.
        ''' </summary>
        Public Shared Function Find_Class(ByVal xZ_Type As Integer) As EMVC
            If xZ_Type = 0 Then Return Nothing
            SyncLock Class_Lock
                Dim Asms = AppDomain.CurrentDomain.GetAssemblies
                If Class_List Is Nothing OrElse (Not Class_List.ContainsKey(xZ_Type) AndAlso Asms.Length <> Class_Asm_Count) Then
                    Class_Asm_Count = Asms.Length
                    Class_List = New Dictionary(Of Integer, EMVC)
                    Dim Me_Name As String = GetType(EMVC).Assembly.GetName.Name
                    For Each Asm In Asms
                        If Asm IsNot GetType(EMVC).Assembly AndAlso Not Asm.GetReferencedAssemblies.Any(Function(n) n.Name = Me_Name) Then Continue For
                        Dim Types() As Type
                        Try
                            Types = Asm.GetTypes
                        Catch ex As ReflectionTypeLoadException
                            Types = ex.Types.Where(Function(x) x IsNot Nothing).ToArray
                        End Try
                        For Each T In Types
                            If Not T.IsClass OrElse T.IsAbstract OrElse T.ContainsGenericParameters OrElse Not GetType(EMVC).IsAssignableFrom(T) OrElse T.GetConstructor(Type.EmptyTypes) Is Nothing Then Continue For
                            Try
                                Dim O As EMVC = CType(Activator.CreateInstance(T), EMVC)
                                If O.Z_Type <> 0 AndAlso O.Z_Name_Table <> Nothing AndAlso Not Class_List.ContainsKey(O.Z_Type) Then Class_List.Add(O.Z_Type, O)
                            Catch
                            End Try
                        Next
                    Next
                End If
                If Class_List.ContainsKey(xZ_Type) Then Return Class_List(xZ_Type)
            End SyncLock
            Return Nothing
        End Function
#End Region

    End Class

End Namespace
