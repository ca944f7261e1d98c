' Describes one record type as V_Object field descriptors held in auto-implemented properties,
' then sets table-level values in the constructor. Each descriptor is created by its property
' initializer when an instance is built. No method here reads the descriptors back; they and the
' inherited Z_ members are all this class gives to MVC_Classes. The constructor ties the two
' halves together by number: its primary-key and caption values repeat the first constructor
' argument of Code_Campaign and Name_Campaign, so renumbering one side without the other breaks
' that match.
Imports RALVELIN.EMVC
''' <summary>
''' Inherits the Z_ members and IS_Identity that Sub New assigns; none of them is declared in this
''' class.
''' </summary>
Public Class Cls_Campaign
    Inherits MVC_Classes
    ''' <summary>
    ''' Its first argument, 1126, is the value Sub New assigns to Z_Name_PK, and it is the only
    ''' descriptor here built with DataType.Integer_Key.
    ''' </summary>
    Public Property Code_Campaign As EMVC.V_Object = New EMVC.V_Object(1126,
                                                      1156,
                                                      EMVC.V_Object.DataType.Integer_Key,
                                                      0,
                                                      True,
                                                      EMVC.V_Object.List_View_Type._Grid)
    ''' <summary>
    ''' Its first argument, 18070, is reused as Z_Name_Caption in Sub New, so keep the two equal
    ''' when changing either.
    ''' </summary>
    Public Property Name_Campaign As EMVC.V_Object = New EMVC.V_Object(18070,
                                                      18100,
                                                      EMVC.V_Object.DataType.String_Nvachar,
                                                      50,
                                                      True,
                                                      EMVC.V_Object.List_View_Type._Grid)
    ''' <summary>
    ''' The only descriptor using DataType.String_Miladi, with 10 as the value after the type.
    ''' </summary>
    Public Property Date_Campaign As EMVC.V_Object = New EMVC.V_Object(18122,
                                                      18152,
                                                      EMVC.V_Object.DataType.String_Miladi,
                                                      10,
                                                      True,
                                                      EMVC.V_Object.List_View_Type._Grid)
    Public Property Hadaf_Campaign As EMVC.V_Object = New EMVC.V_Object(18178,
                                                      18210,
                                                      EMVC.V_Object.DataType.String_Nvachar,
                                                      250,
                                                      True,
                                                      EMVC.V_Object.List_View_Type._Grid)

    ''' <summary>
    ''' Shares the type and the value 250 with Hadaf_Campaign; the two differ only in their number
    ''' pair and list view type, _Grid there and _Grid__Hide here.
    ''' </summary>
    Public Property Matn_Campaign As EMVC.V_Object = New EMVC.V_Object(18220,
                                                      18250,
                                                      EMVC.V_Object.DataType.String_Nvachar,
                                                      250,
                                                      True,
                                                      EMVC.V_Object.List_View_Type._Grid__Hide)

    ''' <summary>
    ''' Uses a different overload from the typed fields above, with no data type and the
    ''' EMVC.Noe_Child member _110___Action_Log passed by position, whereas List_Hadaf passes
    ''' Noe_Child by name as the bare integer 111.
    ''' </summary>
    Public Property Code_SL_Ejra As EMVC.V_Object = New EMVC.V_Object(18260,
                                                     1678,
                                                     True,
                                                     EMVC.Noe_Child._110___Action_Log,
                                                     EMVC.V_Object.List_View_Type._Grid__Hide)

    ''' <summary>
    ''' Code_User_Eghdam and Code_User both pass Foreign_Key:=200 with Is_Combo:=False, so they
    ''' differ only in their number pairs; Code_Shobe passes 202 instead.
    ''' </summary>
    Public Property Code_User_Eghdam As EMVC.V_Object = New EMVC.V_Object(18288,
                                                           18324,
                                                         IsForeign:=True,
                                                         Foreign_Key:=200,
                                                         List_View_Type:=EMVC.V_Object.List_View_Type._Grid__Hide,
                                                         Is_Combo:=False)

    Public Property List_Hadaf As EMVC.V_Object = New EMVC.V_Object(18350,
                                                      18374,
                                                    IsForeign:=True,
                                                    Noe_Child:=111,
                                                    List_View_Type:=V_Object.List_View_Type._Grid__Hide)


    ''' <summary>
    ''' Bodje_Campaign and Hazine_Campaign set IsForeign:=False explicitly and use Numeric_18_0,
    ''' while Darsad_Takhfif uses Numeric_3_0 in the same named-argument form.
    ''' </summary>
    Public Property Bodje_Campaign As EMVC.V_Object = New EMVC.V_Object(18394,
                                                       18426,
                                                      IsForeign:=False,
                                                      DataType:=EMVC.V_Object.DataType.Numeric_18_0,
                                                      List_View_Type:=EMVC.V_Object.List_View_Type._Grid__Hide)

    Public Property Hazine_Campaign As EMVC.V_Object = New EMVC.V_Object(18440,
                                                       18474,
                                                      IsForeign:=False,
                                                      DataType:=EMVC.V_Object.DataType.Numeric_18_0,
                                                      List_View_Type:=EMVC.V_Object.List_View_Type._Grid__Hide)

    Public Property Darsad_Takhfif As EMVC.V_Object = New EMVC.V_Object(18488,
                                                       18520,
                                                      IsForeign:=False,
                                                      DataType:=EMVC.V_Object.DataType.Numeric_3_0,
                                                      List_View_Type:=V_Object.List_View_Type._Grid__Hide)

    ''' <summary>
    ''' Passes 1342 as both numbers and is the only descriptor with List_View_Type._Setting;
    ''' Save_Setting likewise repeats its number, 620.
    ''' </summary>
    Public Property Level_U As EMVC.V_Object = New EMVC.V_Object(1342,
                                                1342,
                                                EMVC.V_Object.DataType.Numeric_3_0,
                                                Nothing,
                                                True,
                                                EMVC.V_Object.List_View_Type._Setting)

    ''' <summary>
    ''' Passes Nothing where the text descriptors pass a number after the data type, as Level_U and
    ''' Date_Update also do.
    ''' </summary>
    Public Property Status As EMVC.V_Object = New EMVC.V_Object(456,
                                                466,
                                                EMVC.V_Object.DataType.Numeric_3_0,
                                                Nothing,
                                                True,
                                                EMVC.V_Object.List_View_Type._Grid__Hide)

    Public Property Code_User As EMVC.V_Object = New EMVC.V_Object(480,
                                                  502,
                                                  IsForeign:=True,
                                                  Foreign_Key:=200,
                                                  List_View_Type:=V_Object.List_View_Type._Grid__Hide,
                                                  Is_Combo:=False)


    Public Property Code_Shobe As EMVC.V_Object = New EMVC.V_Object(522,
                                                  546,
                                                  IsForeign:=True,
                                                  Foreign_Key:=202,
                                                  List_View_Type:=V_Object.List_View_Type._Grid__Hide,
                                                  Is_Combo:=False)

    Public Property Date_Update As EMVC.V_Object = New EMVC.V_Object(564,
                                                  590,
                                                  EMVC.V_Object.DataType.Short_Date,
                                                  Nothing,
                                                  True,
                                                  EMVC.V_Object.List_View_Type._Grid__Hide)
    Public Property Save_Setting As EMVC.V_Object = New EMVC.V_Object(620,
                                                     620,
                                                     V_Object.DataType.String_Nvachar,
                                                     50,
                                                     True,
                                                     EMVC.V_Object.List_View_Type._Grid__Hide)
    ''' <summary>
    ''' Visual Basic runs the property initializers above after the base constructor and before this
    ''' body, so every descriptor already exists when the Z_ members are assigned.
    ''' </summary>
    Sub New()
        Z_Type = EMVC.Table_Type._101_Tanzimat
        ' Z_Caption, Z_Name_Table and Z_Name_Form take numbers that no descriptor in this class
        ' uses.
        Z_Caption = 18544
        Z_Name_Table = 18562
        ' Matches Code_Campaign's first argument, 1126, which links the key setting to that
        ' descriptor.
        Z_Name_PK = 1126
        ' Matches Name_Campaign's first argument, 18070.
        Z_Name_Caption = 18070
        Z_Name_Form = 18586
        IS_Identity = False
    End Sub
End Class
