''' <summary>
''' Describes the columns of the CRM_Survey_Header table so the MVC_Classes base can work with them.
''' The constructor fills the base-class settings: table type, table name, key column name, form
''' name and channel flags. Each public property holds a V_Object that is built by its initializer
''' and carries a column name, a data type or link value, a size, a flag and a list-view mode. Every
''' column name comes from NameOf, so the property names must match the database column names
''' exactly.
''' </summary>
Public Class Cls_C_Survey
    Inherits MVC_Classes

    ''' <summary>
    ''' VB runs the property initializers below after the implicit base constructor call and before
    ''' this body, so each instance already has its own V_Object columns when these settings are
    ''' assigned.
    ''' </summary>
    Sub New()
        Me.Z_Type = Table_Type.C_Survey
        Me.Z_Caption = ""
        ' This literal is the only link to the database table. Unlike the column names, it does
        ' not follow any identifier, so renaming the class leaves it unchanged.
        Me.Z_Name_Table = "CRM_Survey_Header"
        ' NameOf gives the string "Code_C_Survey" at compile time. Renaming the key property
        ' changes this value as well, so the key name and the key column always agree.
        Me.Z_Name_PK = NameOf(Code_C_Survey)
        Me.Z_Name_Caption = ""
        Me.Z_Name_Form = "Fm_C_Survey"
        ' Identity is off even though the key column below is BigInt. Nothing in this class
        ' assigns key values.
        Me.IS_Identity = False
        ' Of the four channel flags, only EMail is False. SMS, Print and VOIP are enabled for this
        ' table.
        Me.IS_SMS = True
        Me.IS_EMail = False
        Me.IS_Print = True
        Me.IS_VOIP = True
    End Sub

    ''' <summary>
    ''' This is the key column named in Z_Name_PK. It uses the data-type overload: BigInt, size 0,
    ''' flag True, shown in the list.
    ''' </summary>
    Public Property Code_C_Survey As New RALVELIN.EMVC.EMVC.V_Object(
                                          NameOf(Code_C_Survey),
                                          "",
                                          RALVELIN.EMVC.EMVC.V_Object.DataType.BigInt,
                                          0,
                                          True,
                                          RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show
                                          )
    ''' <summary>
    ''' Size 10 is given for this Date column, while Date_Update below uses DateTime with size 0.
    ''' Whatever reads the size sees different values for the two date columns.
    ''' </summary>
    Public Property Date_C_Survey As New RALVELIN.EMVC.EMVC.V_Object(
                                          NameOf(Date_C_Survey),
                                          "",
                                          RALVELIN.EMVC.EMVC.V_Object.DataType.Date,
                                          10,
                                          True,
                                          RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show
                                          )
    ''' <summary>
    ''' This overload passes Noe_Child.SL_Survery where the others pass a data type and size. The
    ''' column name comes from NameOf, so it keeps the "Survery" spelling, and the stored column
    ''' must be spelled the same way.
    ''' </summary>
    Public Property Code_SL_Survery As New RALVELIN.EMVC.EMVC.V_Object(
                                          NameOf(Code_SL_Survery),
                                          "",
                                          True,
                                          Noe_Child.SL_Survery,
                                          RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show
                                          )

    ''' <summary>
    ''' Rate_1, Rate_2 and Rate_3 are defined the same way: Int, size 0, flag True, shown in the
    ''' list. A change to one usually has to be repeated for the other two.
    ''' </summary>
    Public Property Rate_1 As New RALVELIN.EMVC.EMVC.V_Object(
                                          NameOf(Rate_1),
                                          "",
                                          RALVELIN.EMVC.EMVC.V_Object.DataType.Int,
                                          0,
                                          True,
                                          RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show
                                          )
    Public Property Rate_2 As New RALVELIN.EMVC.EMVC.V_Object(
                                          NameOf(Rate_2),
                                          "",
                                          RALVELIN.EMVC.EMVC.V_Object.DataType.Int,
                                          0,
                                          True,
                                          RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show
                                          )
    Public Property Rate_3 As New RALVELIN.EMVC.EMVC.V_Object(
                                          NameOf(Rate_3),
                                          "",
                                          RALVELIN.EMVC.EMVC.V_Object.DataType.Int,
                                          0,
                                          True,
                                          RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show
                                          )
    ''' <summary>
    ''' This is the widest text column, at size 200. Name_C_Survey and Save_Setting use 50.
    ''' </summary>
    Public Property Matn_C_Survey As New RALVELIN.EMVC.EMVC.V_Object(
                                          NameOf(Matn_C_Survey),
                                          "",
                                          RALVELIN.EMVC.EMVC.V_Object.DataType.Text,
                                          200,
                                          True,
                                          RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show
                                          )
    ''' <summary>
    ''' This overload takes a Boolean, a number and a list-view mode, followed by a trailing
    ''' Boolean. Only this column passes True as the trailing argument. The similar code columns
    ''' further down pass False.
    ''' </summary>
    Public Property Code_Contacts As New RALVELIN.EMVC.EMVC.V_Object(
                                         NameOf(Code_Contacts),
                                         "",
                                         True,
                                         100,
                                         RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show,
                                         True
                                         )

    ''' <summary>
    ''' This column uses the same overload as Code_Contacts but with 140 and Show_In_Detail, so it
    ''' is not shown in the main list.
    ''' </summary>
    Public Property Code_F_Faktor As New RALVELIN.EMVC.EMVC.V_Object(
                                         NameOf(Code_F_Faktor),
                                         "",
                                         True,
                                         140,
                                         RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_Detail,
                                         False
                                         )

    ''' <summary>
    ''' It is identical to Code_F_Faktor except for the numeric argument, which is 170.
    ''' </summary>
    Public Property Code_K_Khadamat As New RALVELIN.EMVC.EMVC.V_Object(
                                      NameOf(Code_K_Khadamat),
                                      "",
                                      True,
                                      170,
                                      RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_Detail,
                                      False
                                      )
    ''' <summary>
    ''' Mobile is the only data-type column whose fifth argument is False. All the others pass True.
    ''' Size 11 is set together with the Mobile data type.
    ''' </summary>
    Public Property Mobile As New RALVELIN.EMVC.EMVC.V_Object(
                                           NameOf(Mobile),
                                           "",
                                           RALVELIN.EMVC.EMVC.V_Object.DataType.Mobile,
                                           11,
                                           False,
                                           RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show
                                           )
    ''' <summary>
    ''' From here to the end of the class, every column uses Show_In_Detail, so the list view shows
    ''' only the columns declared above.
    ''' </summary>
    Public Property Name_C_Survey As New RALVELIN.EMVC.EMVC.V_Object(
                                          NameOf(Name_C_Survey),
                                          "",
                                          RALVELIN.EMVC.EMVC.V_Object.DataType.Text,
                                          50,
                                          True,
                                          RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_Detail
                                          )
    ''' <summary>
    ''' Fori_C_Survey, Security_C_Survey and Status share the same Int definition with size 0 and
    ''' differ only in name.
    ''' </summary>
    Public Property Fori_C_Survey As New RALVELIN.EMVC.EMVC.V_Object(
                                          NameOf(Fori_C_Survey),
                                          "",
                                          RALVELIN.EMVC.EMVC.V_Object.DataType.Int,
                                          0,
                                          True,
                                          RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_Detail
                                          )

    Public Property Security_C_Survey As New RALVELIN.EMVC.EMVC.V_Object(
                                          NameOf(Security_C_Survey),
                                          "",
                                          RALVELIN.EMVC.EMVC.V_Object.DataType.Int,
                                          0,
                                          True,
                                          RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_Detail
                                          )

    Public Property Status As New RALVELIN.EMVC.EMVC.V_Object(
                                          NameOf(Status),
                                          "",
                                          RALVELIN.EMVC.EMVC.V_Object.DataType.Int,
                                          0,
                                          True,
                                          RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_Detail
                                          )
    ''' <summary>
    ''' Code_User and Code_Shobe use the same link overload as Code_F_Faktor, with the numbers 200
    ''' and 202 and a trailing False.
    ''' </summary>
    Public Property Code_User As New RALVELIN.EMVC.EMVC.V_Object(
                                          NameOf(Code_User),
                                          "",
                                          True,
                                          200,
                                          RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_Detail,
                                          False
                                          )
    Public Property Code_Shobe As New RALVELIN.EMVC.EMVC.V_Object(
                                          NameOf(Code_Shobe),
                                          "",
                                          True,
                                          202,
                                          RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_Detail,
                                          False
                                          )
    ''' <summary>
    ''' DateTime with size 0 follows the pattern of the Int columns, where 0 is passed as the size.
    ''' </summary>
    Public Property Date_Update As New RALVELIN.EMVC.EMVC.V_Object(
                                          NameOf(Date_Update),
                                          "",
                                          RALVELIN.EMVC.EMVC.V_Object.DataType.DateTime,
                                          0,
                                          True,
                                          RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_Detail
                                          )
    ''' <summary>
    ''' Save_Setting is the only column whose second argument is NameOf(Save_Setting). Every other
    ''' column passes an empty string there.
    ''' </summary>
    Public Property Save_Setting As New RALVELIN.EMVC.EMVC.V_Object(
                                          NameOf(Save_Setting),
                                          NameOf(Save_Setting),
                                          RALVELIN.EMVC.EMVC.V_Object.DataType.Text,
                                          50,
                                          True,
                                          RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show_In_Detail
                                          )


End Class
