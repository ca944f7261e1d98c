' Describes a generated form and its database table. FM_Table holds the table's names and can
' reload them from a stored JSON setting. FM_Filde holds one field's captions, flags and column
' type, and FM_SQL_Type turns that type into a SQL column fragment. Each control-kind class
' (FM_SH, FM_Select, FM_TextBox, FM_Pic and the rest) wraps an FM_Filde, and its constructor
' overwrites that field's SQL_Type with the column type the control needs, taking Not Null from
' IS_Required. So a field is wrapped before FM_Filde.SQL_Return is called, and the wrapper changes
' the caller's own FM_Filde object.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms

''' <summary>
''' Column type of one field. Len is the size for varchar, varbinary and char, and -1 means Max for
''' the first two. IS_Unique is kept here but SQL_Return does not use it.
''' </summary>
Public Class FM_SQL_Type
    Public Type As SqlDbType
    Public Len As Integer
    Public Not_Null As Boolean
    '-----------------------------------
    Public IS_Unique As Boolean
    Public Sub New(ByVal Type As SqlDbType, ByVal Len As Integer, ByVal Not_Null As Boolean, ByVal IS_Unique As Boolean)
        Me.Type = Type
        Me.Len = Len
        Me.Not_Null = Not_Null
        '-----------------------------------
        Me.IS_Unique = IS_Unique
    End Sub
    ''' <summary>
    ''' Builds the type part of a column definition. Example: VarChar with Len 50 and Not_Null True
    ''' gives "[varchar] (50) Not Null ", and VarBinary with Len -1 gives "[varbinary] (Max)". A
    ''' type not listed below leaves SQL_Type as Nothing, so the result is then Nothing or just "
    ''' Not Null ".
    ''' </summary>
    Public Function SQL_Return() As String
        Dim SQL_Type As String = Nothing
        Select Case Type
            Case SqlDbType.VarChar
                SQL_Type = "[varchar] (" & IIf(Len = -1, "Max", Len) & ")"
            Case SqlDbType.VarBinary
                SQL_Type = "[varbinary] (" & IIf(Len = -1, "Max", Len) & ")"
            Case SqlDbType.Char
                ' Char takes Len as it is, with no mapping of -1 to Max.
                SQL_Type = "[char] (" & Len & ")"
            Case SqlDbType.Bit : SQL_Type = "[bit]"
            Case SqlDbType.TinyInt : SQL_Type = "[tinyint]"
            Case SqlDbType.SmallInt : SQL_Type = "[smallint]"
            Case SqlDbType.Int : SQL_Type = "[int]"
            Case SqlDbType.BigInt : SQL_Type = "[bigint]"
            Case SqlDbType.Money : SQL_Type = "[money]"
            Case SqlDbType.SmallDateTime : SQL_Type = "[smalldatetime]"
        End Select
        ' Nullable columns get no suffix at all, so their nullability is left to the server's
        ' default.
        If Not_Null = True Then SQL_Type += " Not Null "
        Return SQL_Type
    End Function
End Class
''' <summary>
''' Names of the generated table. LoadJSon fills these fields by member name, so Captin_Name and
''' Menu_Name must keep the spelling used in the stored JSON.
''' </summary>
Public Class FM_Table
    Public Name As String
    Public Caption As String
    Public Code_Name As String
    '-----------------------------------
    Public Captin_Name As String
    Public Menu_Name As String
    Public Sub New()

    End Sub
    Public Sub New(ByVal Name As String, ByVal Caption As String, ByVal Code_Name As String, ByVal Captin_Name As String, ByVal Menu_Name As String)
        Me.Name = Name
        Me.Caption = Caption
        Me.Code_Name = Code_Name
        '-----------------------------------
        Me.Captin_Name = Captin_Name
        Me.Menu_Name = Menu_Name
    End Sub

    ''' <summary>
    ''' Reads the Setting column of the FM_Table row whose Name equals Name_Table and copies the
    ''' five name fields onto this instance. Single quotes in Name_Table are doubled, so a'b is sent
    ''' as 'a''b'.
    ''' </summary>
    Public Function LoadJSon(ByVal MeForm As Object, ByVal Name_Table As String) As Boolean
        Dim xResukt As String = E_Data.Find_Data(MeForm, "Select Setting From FM_Table Where [Name]='" + Replace(Name_Table, "'", "''") + "'")
        ' The setting is one FM_Table object as frm_FM_Table.S_Data stores it. A reply not starting
        ' with "{" returns False and leaves every field unchanged.
        If Mid(xResukt, 1, 1) = "{" Then
            Dim xTable As FM_Table = Newtonsoft.Json.JsonConvert.DeserializeObject(Of FM_Table)(xResukt)
            Me.Name = xTable.Name
            Me.Caption = xTable.Caption
            Me.Code_Name = xTable.Code_Name
            Me.Captin_Name = xTable.Captin_Name
            Me.Menu_Name = xTable.Menu_Name
            Return True
        Else
            Return False
        End If
    End Function

End Class
''' <summary>
''' One form field: captions, help text, group, list and report visibility, sort position and its
''' column type. The constructor does not set xObj.
''' </summary>
Public Class FM_Filde
    Public Type As Enum_Fild_Type
    Public Name As String
    Public Caption As String
    Public Group As String
    Public Help As String
    Public IS_Required As Boolean
    '-----------------------------------
    Public IS_Unique As Boolean
    Public View_List As Boolean
    Public View_Report As Boolean
    Public SQL_Type As FM_SQL_Type
    '-----------------------------------
    Public Titr_Fild As String
    Public Sort_ID As Integer
    Public xObj As Object

    Public Sub New(ByVal Type As Enum_Fild_Type, ByVal Name As String, ByVal Caption As String, ByVal Group As String, ByVal Help As String, ByVal IS_Required As Boolean, ByVal IS_Unique As Boolean, ByVal View_List As Boolean, ByVal View_Report As Boolean, ByVal SQL_Type As FM_SQL_Type, ByVal Titr_Fild As String, ByVal Sort_ID As Integer)
        Me.Titr_Fild = Titr_Fild
        Me.Type = Type
        Me.Name = Name
        Me.Caption = Caption
        Me.Group = Group
        Me.Help = Help
        Me.IS_Required = IS_Required
        '-----------------------------------
        Me.IS_Unique = IS_Unique
        Me.View_List = View_List
        Me.View_Report = View_Report
        Me.SQL_Type = SQL_Type
        '-----------------------------------
        Me.Sort_ID = Sort_ID
    End Sub
    ''' <summary>
    ''' Returns a full column definition: the bracketed name followed by SQL_Type.SQL_Return.
    ''' Example: Name "Price" with VarChar 50 and required gives "[Price] [varchar] (50) Not Null ".
    ''' SQL_Type must already be set, and the wrapper constructors below are what set it.
    ''' </summary>
    Public Function SQL_Return() As String
        Dim SQL As String = Nothing
        SQL = "[" + Name + "] " + SQL_Type.SQL_Return
        Return SQL
    End Function


End Class
Public Class FM_Object
    Public xFile As FM_Filde
    Public Sub New(ByVal xFile As FM_Filde)
        Me.xFile = xFile
    End Sub
End Class
''' <summary>
''' Wraps a field shown as a lookup into another table, which is named by Table_Name together with
''' its code and caption columns. The stored value is an int.
''' </summary>
Public Class FM_SH
    Public xFile As FM_Filde
    Public Width As Integer
    Public Noe As Integer
    Public Table_Name As String
    Public Code_Name As String
    Public Caption_Name As String
    Public Sub New(ByVal xFile As FM_Filde, ByVal Width As Integer, ByVal Noe As Integer, ByVal Table_Name As String, ByVal Code_Name As String, ByVal Caption_Name As String)
        ' Replaces the column type on the passed object itself, copying nullability and uniqueness
        ' from the field's own flags.
        xFile.SQL_Type = New FM_SQL_Type(SqlDbType.Int, 0, xFile.IS_Required, xFile.IS_Unique)

        Me.xFile = xFile
        Me.Width = Width
        Me.Noe = Noe
        Me.Table_Name = Table_Name
        Me.Code_Name = Code_Name
        Me.Caption_Name = Caption_Name
    End Sub
End Class
Public Class FM_Select
    Public xFile As FM_Filde
    Public Width As Integer
    Public Noe As Integer
    Public Sub New(ByVal xFile As FM_Filde, ByVal Width As Integer, ByVal Noe As Integer)
        xFile.SQL_Type = New FM_SQL_Type(SqlDbType.Int, 0, xFile.IS_Required, xFile.IS_Unique)

        Me.xFile = xFile
        Me.Width = Width
        Me.Noe = Noe
    End Sub
End Class
''' <summary>
''' Same shape as FM_Select, but the column stores up to 100 characters of text instead of an int.
''' </summary>
Public Class FM_Select_Report
    Public xFile As FM_Filde
    Public Width As Integer
    Public Noe As Integer
    Public Sub New(ByVal xFile As FM_Filde, ByVal Width As Integer, ByVal Noe As Integer)
        xFile.SQL_Type = New FM_SQL_Type(SqlDbType.VarChar, 100, xFile.IS_Required, xFile.IS_Unique)

        Me.xFile = xFile
        Me.Width = Width
        Me.Noe = Noe
    End Sub
End Class
Public Class FM_Atach
    Public xFile As FM_Filde
    Public Width As Integer
    Public Sub New(ByVal xFile As FM_Filde, ByVal Width As Integer)
        ' Only a bit is stored for an attachment, and uniqueness is forced off whatever
        ' xFile.IS_Unique says.
        xFile.SQL_Type = New FM_SQL_Type(SqlDbType.Bit, 0, xFile.IS_Required, False)

        Me.xFile = xFile
        Me.Width = Width
    End Sub
End Class
Public Class FM_Pic
    Public xFile As FM_Filde
    Public Width As Integer
    Public Height As Integer
    Public IS_Scan As Boolean
    Public Sub New(ByVal xFile As FM_Filde, ByVal Width As Integer, ByVal Height As Integer, ByVal IS_Scan As Boolean)
        ' Pictures go into varbinary(Max) through Len -1. Uniqueness is forced off here too.
        xFile.SQL_Type = New FM_SQL_Type(SqlDbType.VarBinary, -1, xFile.IS_Required, False)

        Me.xFile = xFile
        Me.Width = Width
        Me.Height = Height
        Me.IS_Scan = IS_Scan
    End Sub
End Class
Public Class FM_Time
    Public xFile As FM_Filde
    Public Width As Integer
    Public Select_Time As Boolean
    Public Value As String
    Public Sub New(ByVal xFile As FM_Filde, ByVal Width As Integer, ByVal Select_Time As Boolean, ByVal Value As String)
        ' A time is kept as 5 fixed characters, which fits a text such as 12:30.
        xFile.SQL_Type = New FM_SQL_Type(SqlDbType.Char, 5, xFile.IS_Required, xFile.IS_Unique)

        Me.xFile = xFile
        Me.Width = Width
        Me.Select_Time = Select_Time
        Me.Value = Value
    End Sub
End Class
Public Class FM_Date
    Public xFile As FM_Filde
    Public Width As Integer
    Public Select_Date As Boolean
    Public Value As String
    Public Sub New(ByVal xFile As FM_Filde, ByVal Width As Integer, ByVal Select_Date As Boolean, ByVal Value As String)
        ' A date is kept as 10 fixed characters, which fits a text shaped like yyyy/MM/dd.
        xFile.SQL_Type = New FM_SQL_Type(SqlDbType.Char, 10, xFile.IS_Required, xFile.IS_Unique)

        Me.xFile = xFile
        Me.Width = Width
        Me.Select_Date = Select_Date
        Me.Value = Value
    End Sub
End Class
Public Class FM_DateTime
    Public xFile As FM_Filde
    Public Width As Integer
    Public Select_Date As Boolean
    Public Value As DateTime
    Public Sub New(ByVal xFile As FM_Filde, ByVal Width As Integer, ByVal Select_Date As Boolean, ByVal Value As DateTime)
        xFile.SQL_Type = New FM_SQL_Type(SqlDbType.SmallDateTime, 0, xFile.IS_Required, xFile.IS_Unique)

        Me.xFile = xFile
        Me.Width = Width
        Me.Select_Date = Select_Date
        Me.Value = Value
    End Sub
End Class
Public Class FM_Combo
    Public xFile As FM_Filde
    Public Width As Integer
    Public Select_First As Boolean
    Public Values() As String
    Public Sub New(ByVal xFile As FM_Filde, ByVal Width As Integer, ByVal Select_First As Boolean, ByVal Values() As String)
        ' The chosen item is stored as its text, up to 50 characters. Values holds the choices
        ' offered.
        xFile.SQL_Type = New FM_SQL_Type(SqlDbType.VarChar, 50, xFile.IS_Required, xFile.IS_Unique)

        Me.xFile = xFile
        Me.Width = Width
        Me.Select_First = Select_First
        Me.Values = Values
    End Sub
End Class
Public Class FM_Price
    Public xFile As FM_Filde
    Public Width As Integer
    Public Min As Int64
    Public Max As Double
    Public Sub New(ByVal xFile As FM_Filde, ByVal Width As Integer, ByVal Min As Int64, ByVal Max As Double)
        ' Min and Max are kept only on this wrapper. The price column itself is varchar(50), so
        ' the database does not check these bounds.
        xFile.SQL_Type = New FM_SQL_Type(SqlDbType.VarChar, 50, xFile.IS_Required, xFile.IS_Unique)

        Me.xFile = xFile
        Me.Width = Width
        Me.Min = Min
        Me.Max = Max
    End Sub
End Class
Public Class FM_TextBox
    Public xFile As FM_Filde
    Public Text_Type As Enum_Text_Type
    Public Len As Integer

    Public Width As Integer
    Public Height As Integer
    Public Min As Int64
    Public Max As Double
    Public Pass As String
    Public Sub New(ByVal xFile As FM_Filde, ByVal Text_Type As Enum_Text_Type, ByVal Len As Integer,
                   ByVal Width As Integer, ByVal Height As Integer, ByVal Min As Int64, ByVal Max As Double, ByVal Pass As String)
        ' Text kinds (string, multi-line, number, phone, mobile, password) become varchar of Len,
        ' and Len -1 yields varchar(Max). Integer kinds map to smallint, int and bigint, and
        ' T_Ashar maps to money. Any other Text_Type leaves xFile.SQL_Type as it was.
        Select Case Text_Type
            Case Enum_Text_Type.T_String, Enum_Text_Type.T_Multi, Enum_Text_Type.T_Number, Enum_Text_Type.T_Tel, Enum_Text_Type.T_Mobile, Enum_Text_Type.T_Pass
                xFile.SQL_Type = New FM_SQL_Type(SqlDbType.VarChar, Len, xFile.IS_Required, xFile.IS_Unique)
            Case Enum_Text_Type.T_Smallint
                xFile.SQL_Type = New FM_SQL_Type(SqlDbType.SmallInt, 0, xFile.IS_Required, xFile.IS_Unique)
            Case Enum_Text_Type.T_Int
                xFile.SQL_Type = New FM_SQL_Type(SqlDbType.Int, 0, xFile.IS_Required, xFile.IS_Unique)
            Case Enum_Text_Type.T_Bigint
                xFile.SQL_Type = New FM_SQL_Type(SqlDbType.BigInt, 0, xFile.IS_Required, xFile.IS_Unique)
            Case Enum_Text_Type.T_Ashar
                xFile.SQL_Type = New FM_SQL_Type(SqlDbType.Money, 0, xFile.IS_Required, xFile.IS_Unique)
        End Select

        Me.xFile = xFile
        Me.Text_Type = Text_Type
        Me.Len = Len
        Me.Width = Width
        Me.Height = Height
        Me.Min = Min
        Me.Max = Max
        Me.Pass = Pass
    End Sub
End Class
