' Describes one record of the table S_C_Tamas to the RALVELIN.EMVC framework. The class derives
' from MVC_Classes, and its constructor builds one V_Object per column. Each V_Object pairs a
' property name with a column name and a display option from List_View_Type. After every field
' exists, the constructor fills the table-level settings inherited from the base class. Callers
' read or replace these descriptors through the auto-implemented properties at the end of the
' class.
Imports RALVELIN.EMVC
Imports RALVELIN.EMVC.EMVC.V_Object.List_View_Type

Public Class Cls_Tamas
   Inherits MVC_Classes


    Public Sub New()
        ' The column names are those of the table S_C_Tamas (and of the call report's C_Tamas);
        ' Z_Name_PK names this field's column.
        Me.Code_C_Tamas = New V_Object("Code_C_Tamas",
                                  "com_" & "S_C_Tamas",
                                  V_Object.DataType.Int,
                                  0,
                                  True,
                                  List_View)

        ' The date and the time of a record are separate columns with different types: ShamsiDate
        ' with length 10 here, and MiladiDateTime for Time_C_Tamas below. A column name such as
        ' S_D_Tamas need not match its property name, so go by the second argument when mapping to
        ' the table.
        Me.Date_C_Tamas = New V_Object("Date_C_Tamas",
                                    "com_" & "S_D_Tamas",
                                        V_Object.DataType.ShamsiDate,
                                       10,
                                       True,
                                       List_View)

        Me.Time_C_Tamas = New V_Object("Time_C_Tamas",
                                   "com_" & "S_T_Tamas",
                                   V_Object.DataType.MiladiDateTime, 10,
                                   True, Empty)
        Me.Tel_C_Tamas = New V_Object("Tel_C_Tamas",
                                  "com_" & "S_Tel_Tamas",
                                  V_Object.DataType.Varchar_Language,
                                  11,
                                  True,
                                  List_View)
        Me.Name_C_Tamas = New V_Object("Name_C_Tamas",
                                  "com_" & "Name_C_Tamas",
                                  V_Object.DataType.varchar,
                                  50,
                                  True,
                                  List_View)
        Me.Fori = New V_Object("Fori",
                                   "com_" & "Fori",
                                   V_Object.DataType.Tinyint, 0,
                                  True, Empty)

        ' From here, several fields use a second V_Object overload that takes a Boolean, a number
        ' and a display option in place of a DataType and size. Code_Contacts and Code_Campaign
        ' also pass a trailing Boolean, which differs between them (True and False). Keep each
        ' number as given, because the code here does not show what it refers to.
        Me.Code_Contacts = New V_Object("Code_Contacts",
                                   "com_" & "Code_Contacts",
                                   False, 100, Empty, True)

        Me.Code_SL_Noe = New V_Object("Code_SL_Noe",
                                   "com_" & "Code_SL_Noe",
                                   True, 180, List_View)

        Me.Code_SL_Elat = New V_Object("Code_SL_Elat",
                                   "com_" & "Code_SL_Elat",
                                   True, 181, List_View)

        Me.Code_SL_Natije = New V_Object("Code_SL_Natije",
                                   "com_" & "Code_SL_Natije",
                                   True, 182, List_View)

        Me.Matn_C_Tamas = New V_Object("Matn_C_Tamas",
                                 "com_" & "Matn_C_Tamas",
                                V_Object.DataType.varchar,
                                200,
                                True,
                                Empty)

        Me.Code_Campaign = New V_Object("Code_Campaign",
                              "com_" & "Code_Campaign",
                              False, 101, Empty, False)

        ' Level_U and Save_Setting are the only column names without the "com_" prefix that every
        ' other field in this constructor carries. Level_U is also the only field given Sub_Photo.
        Me.Level_U = New V_Object("Level_U",
                              "Level_U",
                              V_Object.DataType.Tinyint, 0,
                              True, Sub_Photo)

        Me.Status = New V_Object("Status",
                              "com_" & "Status",
                              V_Object.DataType.Tinyint, 0,
                              True, Empty)
        Me.Code_User = New V_Object("Code_User",
                              "com_" & "Code_User",
                              True, 200,
                              Empty, False)

        Me.Code_Shobe = New V_Object("Code_Shobe",
                              "com_" & "Code_Shobe",
                              True, 202,
                              Empty, False)


        Me.Date_Update = New V_Object("Date_Update",
                              "com_" & "Date_Update",
                              V_Object.DataType.MiladiDateTime,
                              0,
                              True,
                              Empty)

        Me.Save_Setting = New V_Object("Save_Setting",
                                  "Save_Setting",
                                  V_Object.DataType.varchar,
                                  50,
                                  True, Empty)
        ' These settings run after all fields are built. Z_Name_PK and Z_Name_Caption hold the
        ' first-argument names of Code_C_Tamas and Name_C_Tamas, and Z_Name_Form repeats the class
        ' name. Renaming those properties or the class therefore means updating these strings too.
        Me.Z_Type = Table_Type.Z_MVC
        Me.Z_Caption = "تام صوتی مخاطبین"
        Me.Z_Name_Table = "S_C_Tamas"
        Me.Z_Name_PK = "Code_C_Tamas"
        Me.Z_Name_Caption = "Name_C_Tamas"
        Me.Z_Name_Form = "Cls_Tamas"

        ' IS_Identity is turned off here, while the remaining flags switch on SMS, email, print
        ' and VOIP for this record type.
        Me.IS_Identity = False
        Me.IS_SMS = True
        Me.IS_EMail = True
        Me.IS_Print = True
        Me.IS_VOIP = True
    End Sub


    ''' <summary>
    ''' Each property stays Nothing until New assigns its descriptor, so instances are usable only
    ''' through this constructor's setup.
    ''' </summary>
    Public Property Code_C_Tamas As V_Object

    Public Property Date_C_Tamas As V_Object

    Public Property Time_C_Tamas As V_Object

    Public Property Tel_C_Tamas As V_Object

    Public Property Name_C_Tamas As V_Object

    Public Property Fori As V_Object

    Public Property Code_Contacts As V_Object

    Public Property Code_SL_Noe As V_Object

    Public Property Code_SL_Elat As V_Object

    Public Property Code_SL_Natije As V_Object

    Public Property Matn_C_Tamas As V_Object

    Public Property Code_Campaign As V_Object

    Public Property Level_U As V_Object

    Public Property Status As V_Object

    Public Property Code_User As V_Object

    Public Property Code_Shobe As V_Object

    Public Property Date_Update As V_Object

    Public Property Save_Setting As V_Object

End Class
