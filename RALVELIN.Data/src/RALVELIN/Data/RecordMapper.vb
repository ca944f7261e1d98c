' Maps a record to form controls, JSON and SQL Server statements by reflecting over the public
' properties of the derived class, each of which must hold a V_Object describing one column. Data
' flows one way through S_Data, which copies control text into each V_Object.Value, and back
' through L_Data, which restores values from JSON and can push them into the controls. Serialize
' and L_Data agree on a position-based array, so both rely on GetProperties returning the same
' order. The SQL builders read DB_Name, Type, Max_Len and IS_Required from the same descriptors,
' and IS_Identity drops the key column from inserts, updates and parameters.
Imports Newtonsoft.Json
Imports RALVELIN.Public

Namespace RALVELIN.Data

Public Class RecordMapper
    Dim Poblics As New Poblic(Color.Red, Color.Blue)
    ''' <summary>
    ''' The SQL builders and Save_To_Db take table and key names as parameters with these same
    ''' names, which shadow these fields inside those methods.
    ''' </summary>
    Public Z_Name_PK As String
    Public Z_Name_Table As String
    Public Z_SQL_RENMENO As String
    Public Z_Name_Form As String
    ''' <summary>
    ''' When True, the column whose DB_Name equals the key name passed in is left out of Insert_SQL,
    ''' Update_SQL's set list and Save_To_Db's parameters.
    ''' </summary>
    Public IS_Identity As Boolean
    Enum Noe_Child
        xNot
    End Enum
    ''' <summary>
    ''' Describes one column: its database name, SQL type, length and required flag, its current
    ''' Value, and an optional bound control in Obj. Only Value and the descriptive fields are
    ''' written by Json.NET; Obj and Type carry JsonIgnore.
    ''' </summary>
    Public Class V_Object

        <JsonIgnore>
        Public Obj As Object
        <JsonIgnore>
        Public Type As SqlDbType
        Public Value As Object
        Public IS_Required As Boolean
        Public DB_Name As String
        Public Max_Len As Integer
        Public Noe_Childs As Noe_Child
        Public xDataType As DataType
        Enum DataType
            Varchar_ = 0
            [Integer] = 1
            Smallint_ = 2
            SL_Code = 3
            Date_ = 4
            Telephone = 5
            Bit_ = 6
            Tiny_ = 7
            Num_Text_ = 8
        End Enum
        ''' <summary>
        ''' Builds an Int column marked required. Max_Len is assigned to itself here, so it keeps
        ''' its default of 0.
        ''' </summary>
        Sub New(DB_Name As String, Noe_ As Noe_Child)
            Me.DB_Name = DB_Name
            Type = SqlDbType.Int
            IS_Required = True
            Me.Max_Len = Max_Len
            Noe_Childs = Noe_
        End Sub
        ''' <summary>
        ''' Fixed-size kinds override the Max_Len passed in; for example Date_ becomes Char with
        ''' length 10 and Telephone becomes VarChar with length 11. Varchar_ and Num_Text_ keep the
        ''' caller's length, and SL_Code matches no case, so Type keeps its default value.
        ''' </summary>
        Sub New(DB_Name As String, xDataType As DataType, Max_Len As Integer, xIS_Required As Boolean)
            Me.DB_Name = DB_Name
            Me.xDataType = xDataType
            Me.IS_Required = xIS_Required
            Me.Max_Len = Max_Len
            Me.xDataType = xDataType
            Select Case xDataType
                Case DataType.[Integer]
                    Type = SqlDbType.Int
                    Me.Max_Len = 8
                Case DataType.Smallint_
                    Type = SqlDbType.Int
                    Me.Max_Len = 5
                Case DataType.Date_
                    Type = SqlDbType.Char
                    Me.Max_Len = 10
                Case DataType.Telephone
                    Type = SqlDbType.VarChar
                    Me.Max_Len = 11
                Case DataType.Bit_
                    Type = SqlDbType.Bit
                    Me.Max_Len = 1
                Case DataType.Tiny_
                    Type = SqlDbType.TinyInt
                    Me.Max_Len = 2
                Case DataType.Num_Text_
                    Type = SqlDbType.VarChar
                Case DataType.Varchar_
                    Type = SqlDbType.VarChar
            End Select
        End Sub
        Public Sub Set_Value(Value As Object)
            Me.Value = Value
        End Sub
        ''' <summary>
        ''' Binds a control late-bound and, for a TextBox, caps its MaxLength at Max_Len so input
        ''' cannot exceed the column width. Passing Nothing only clears the binding.
        ''' </summary>
        Public Sub Set_Obj(Obj As Object)
            Me.Obj = Obj
            If Obj Is Nothing Then
            Else
                If TypeOf Obj Is System.Windows.Forms.TextBox Then Obj.MaxLength = Max_Len
                Select Case Obj.ToString
                    Case "System.Windows.Forms.TextBox"
                        Obj.MaxLength = Max_Len
                        Select Case xDataType
                            Case DataType.[Integer], DataType.Smallint_, DataType.Telephone, DataType.Tiny_, DataType.Num_Text_
                                Obj.Text.Keydown("", "")
                            Case DataType.Date_
                                Obj.Text.Keydown("", "")
                        End Select
                End Select
            End If
        End Sub
    End Class

    Public Class ID_Object
        Public Property Value As Long
        Sub New(Value As Long)
            Me.Value = Value
        End Sub
    End Class

    ''' <summary>
    ''' Returns False, changing nothing, when Poblics.Null_Load of the input compares equal to
    ''' Nothing. Otherwise the JSON is indexed by position, so element 0 goes to the first property,
    ''' element 1 to the second, and so on, in the order Serialize wrote them.
    ''' </summary>
    Public Function L_Data(xSerialize As String, IS_Obj_Value As Boolean) As Boolean
        If Poblics.Null_Load(xSerialize) = Nothing Then
            Return False
        Else
            Dim Obj = JsonConvert.DeserializeObject(xSerialize)
            Dim i As Integer
            For Each p As System.Reflection.PropertyInfo In Me.GetType.GetProperties
                Dim xV As V_Object = p.GetValue(Me, Nothing)
                xV.Value = Obj(i)
                ' Controls are updated only when IS_Obj_Value is True. Null values leave a TextBox
                ' or Label unchanged, while any other control gets Poblics.Null_Load of the value.
                If xV.Obj Is Nothing = False And IS_Obj_Value = True Then
                    Select Case xV.Obj.ToString
                        Case "System.Windows.Forms.TextBox"
                            If IsDBNull(xV.Value) = False AndAlso xV.Value <> Nothing Then
                                xV.Obj.Text = xV.Value
                            End If
                            Exit Select
                        Case "System.Windows.Forms.Label"
                            If IsDBNull(xV.Value) = False AndAlso xV.Value <> Nothing Then
                                xV.Obj.text = xV.Value
                            End If
                            Exit Select
                        Case Else
                            xV.Obj.Text = Poblics.Null_Load(xV.Value)
                    End Select
                End If
                i = i + 1
            Next
            Return True
        End If
    End Function
    ''' <summary>
    ''' Copies every bound control's text into its descriptor before saving. It stops at the first
    ''' required field that is empty and returns False, so descriptors handled before that field
    ''' have already been updated.
    ''' </summary>
    Public Function S_Data() As Boolean
        Dim Err0 As String
        For Each p As System.Reflection.PropertyInfo In Me.GetType.GetProperties
            Dim xV As V_Object = p.GetValue(Me, Nothing)
            If xV.Obj Is Nothing = False Then
                Select Case xV.Obj.ToString
                    Case "System.Windows.Forms.Label"
                        xV.Value = xV.Obj.text
                        Exit Select
                    Case "System.Windows.Forms.TextBox"
                        xV.Value = xV.Obj.Text
                        Exit Select
                    Case Else
                        Select Case xV.xDataType
                            Case V_Object.DataType.[Integer], V_Object.DataType.Tiny_, V_Object.DataType.Smallint_, V_Object.DataType.SL_Code
                                ' Val reads leading digits, so "12abc" gives 12, while "" or "abc"
                                ' gives 0, which fails the required check below.
                                xV.Value = Val(xV.Obj.Text)
                                If xV.IS_Required = True And Val(xV.Value) = 0 Then
                                    Err0 = "لطفا مقدار را وارد نمایید" & xV.DB_Name
                                    GoTo r_
                                End If
                            Case Else
                                xV.Value = xV.Obj.Text
                                If xV.IS_Required = True And xV.Value = Nothing Then
                                    Err0 = "لطفا مقدار را وارد نمایید" & xV.DB_Name
                                    GoTo r_
                                End If
                        End Select
                        Exit Select
                End Select
            End If
        Next
        Return True
r_:
        Return False
    End Function

    ''' <summary>
    ''' Writes a JSON array of the Values in property order. For example, two properties holding 5
    ''' and "x" produce [5,"x"], which L_Data reads back by index.
    ''' </summary>
    Public Function Serialize() As String
        Dim ob(Me.GetType.GetProperties.Length - 1) As Object
        Dim i As Integer
        For Each p As System.Reflection.PropertyInfo In Me.GetType.GetProperties
            Dim xV As V_Object = p.GetValue(Me, Nothing)
            ob(i) = xV.Value
            i = i + 1
        Next
        Return JsonConvert.SerializeObject(ob)
    End Function


    ''' <summary>
    ''' Adds one "@"+DB_Name parameter per column, using the descriptor's SQL type and length. The
    ''' parameter names match the placeholders written by Insert_SQL and Update_SQL.
    ''' </summary>
    Public Sub Save_To_Db(ByRef xParam As Databank.RALVELIN_ParametrCollection, Z_Name_PK As String)
        For Each p As System.Reflection.PropertyInfo In Me.GetType.GetProperties
            Dim xV As V_Object = p.GetValue(Me, Nothing)
            If Me.IS_Identity = True And xV.DB_Name = Z_Name_PK Then
            Else
                xParam.Add("@" & xV.DB_Name, xV.Type, xV.Value, False, xV.Max_Len)
            End If
        Next
    End Sub
    Public Function Update_SQL(Z_Name_Table As String, Z_Name_PK As String) As String
        Dim Qm As String = ""
        For Each p As System.Reflection.PropertyInfo In Me.GetType.GetProperties
            Dim xV As V_Object = p.GetValue(Me, Nothing)
            If Me.IS_Identity = True And xV.DB_Name = Z_Name_PK Then
            Else
                ' Each entry starts with a comma so Mid(Qm, 2) can drop the first one. For
                ' example, columns A and B give ",[A]=@A,[B]=@B", which becomes "[A]=@A,[B]=@B".
                Qm = Qm & ",[" & xV.DB_Name & "]=@" & xV.DB_Name
            End If
        Next
        Return "update " & Z_Name_Table & " set " & Mid(Qm, 2) & " where " & Z_Name_PK & "=@" & Z_Name_PK & ""
    End Function
    Public Function Insert_SQL(Z_Name_Table As String, Z_Name_PK As String) As String
        Dim Qm As String = "", Qm2 As String = ""
        For Each p As System.Reflection.PropertyInfo In Me.GetType.GetProperties
            Dim xV As V_Object = p.GetValue(Me, Nothing)
            If Me.IS_Identity = True And xV.DB_Name = Z_Name_PK Then
            Else
                Qm = Qm & ",[" & xV.DB_Name & "]"
                Qm2 = Qm2 & ",@" & xV.DB_Name
            End If
        Next
        ' Column and value lists are built in the same loop, so the names and @placeholders stay
        ' in matching order.
        Return "insert into  " & Z_Name_Table & " ( " & Mid(Qm, 2) & ") values(" & Mid(Qm2, 2) & ")"
    End Function
    ''' <summary>
    ''' Unlike insert and update, every column is selected, including an identity key, and the row
    ''' is filtered by @ plus the key name.
    ''' </summary>
    Public Function Select_SQL(Z_Name_Table As String, Z_Name_PK As String) As String
        Dim Qm As String = ""
        For Each p As System.Reflection.PropertyInfo In Me.GetType.GetProperties
            Dim xV As V_Object = p.GetValue(Me, Nothing)
            Qm = Qm & ",[" & xV.DB_Name & "]"
        Next
        Return "select " & Mid(Qm, 2) & " from " & Z_Name_Table & " where " & Z_Name_PK & "=@" & Z_Name_PK & ""
    End Function
    ''' <summary>
    ''' Char and VarChar columns get a length, so a Date_ column becomes "[D] Char(10) not null".
    ''' Other types use only the SqlDbType enum name, and each column line ends with vbCrLf.
    ''' </summary>
    Public Function Create_Table(Z_Name_Table As String) As String
        Dim Qm As String = "", Qm2, Qm3 As String
        For Each p As System.Reflection.PropertyInfo In Me.GetType.GetProperties
            Dim xV As V_Object = p.GetValue(Me, Nothing)

            Select Case xV.Type
                Case SqlDbType.Char, SqlDbType.VarChar, SqlDbType.NVarChar, SqlDbType.NChar
                    Qm2 = xV.Type.ToString & "(" & xV.Max_Len & ")"
                Case Else
                    Qm2 = xV.Type.ToString
            End Select
            If xV.IS_Required = True Then
                Qm3 = " not null"
            Else
                Qm3 = " null"
            End If
            Qm = Qm & ",[" & xV.DB_Name & "] " & Qm2 & Qm3 & vbCrLf
        Next
        Return "create table " & Z_Name_Table & " ( " & Mid(Qm, 2) & ")"
    End Function
    ''' <summary>
    ''' Returns text, not executable code: one line per property of the form
    ''' "Name.Set_Obj(....Name)", each preceded by vbCrLf.
    ''' </summary>
    Public Function Create_Load_Object() As String
        Dim Err0 As String = Nothing
        For Each p As System.Reflection.PropertyInfo In Me.GetType.GetProperties
            Dim xV As V_Object = p.GetValue(Me, Nothing)
            Dim xn = p.Name
            Err0 = Err0 & vbCrLf & xn & ".Set_Obj(...." & xn & ")"
        Next
        Return Err0
    End Function

    ''' <summary>
    ''' Reads only the first row and looks up each column by DB_Name. A Nothing table or an empty
    ''' table leaves every Value unchanged.
    ''' </summary>
    Public Sub Load_From_DB(DBL As DataTable)
        If DBL Is Nothing Then Exit Sub
        If DBL.Rows.Count = 0 Then Exit Sub

        For Each p As System.Reflection.PropertyInfo In Me.GetType.GetProperties

            Dim xV As V_Object = p.GetValue(Me, Nothing)
            xV.Set_Value(DBL.Rows(0)(xV.DB_Name))
        Next
    End Sub


End Class
End Namespace
