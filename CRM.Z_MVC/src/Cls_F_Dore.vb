Imports RALVELIN.EMVC

''' <summary>
''' Describes one table to the EMVC base class, with each V_Object property built in the constructor
''' as one column and the Z_ fields giving the table, key, caption and form names.
''' </summary>
Public Class Cls_F_Dore
    Inherits MVC_Classes
    Sub New()
        MyBase.New()
        ' The key Q(2402) is repeated as Z_Name_PK below and in Cls_F_Anbar.Code_F_Dore, so all
        ' three must change together.
        Me.Code_F_Dore = New RALVELIN.EMVC.EMVC.V_Object(Q(2402), Q(2428), EMVC.V_Object.DataType.Guid_Action, 0, True, EMVC.V_Object.List_View_Type.TextBox)
        Me.Name_F_Dore = New EMVC.V_Object(Q(10012), Q(10038), EMVC.V_Object.DataType.String, 50)
        Me.Name_F_DB = New EMVC.V_Object(Q(10068), Q(10090), EMVC.V_Object.DataType.String, 50, True, EMVC.V_Object.List_View_Type.TextBox_Lookup)
        Me.Darad_Maliat = New EMVC.V_Object(Q(10116), Q(10144), EMVC.V_Object.DataType.Boolean)
        ' Level_U passes the same key Q(1342) as both its first and second argument, as
        ' Save_Setting does with Q(620), while every other column here passes two different keys.
        Me.Level_U = New EMVC.V_Object(Q(1342), Q(1342), EMVC.V_Object.DataType.Number_Separator, 0, True, EMVC.V_Object.List_View_Type.ComboBox)
        Me.Status = New EMVC.V_Object(Q(456), Q(466), EMVC.V_Object.DataType.Number_Separator, 0, True, EMVC.V_Object.List_View_Type.TextBox_Lookup)
        ' Code_User and Code_Shobe use a V_Object overload with no DataType argument, passing
        ' True, a number (200 or 202), a view type and False instead.
        Me.Code_User = New V_Object(Q(480), Q(502), True, 200, V_Object.List_View_Type.TextBox_Lookup, False)
        Me.Code_Shobe = New V_Object(Q(522), Q(546), True, 202, V_Object.List_View_Type.TextBox_Lookup, False)
        Me.Date_Update = New V_Object(Q(564), Q(590), V_Object.DataType.Date_Time, 0, True, V_Object.List_View_Type.TextBox_Lookup)
        Me.Save_Setting = New V_Object(Q(620), Q(620), V_Object.DataType.String, 50, True, V_Object.List_View_Type.TextBox_Lookup)

        ' Z_Type links this class to the Tbl_F_Dore member of EMVC.Table_Type.
        Z_Type = EMVC.Table_Type.Tbl_F_Dore
        Z_Caption = Q(2872)

        Z_Name_Table = Q(10190)
        ' Z_Name_PK and Z_Name_Caption must match the first argument given to Code_F_Dore and
        ' Name_F_Dore.
        Z_Name_PK = Q(2402)
        Z_Name_Caption = Q(10012)
        Z_Name_Form = Q(10206)

        ' This is set after MyBase.New(), so this value applies to this type.
        Me.IS_Identity = False
    End Sub

    ''' <summary>
    ''' Every property has a public setter, so outside code can replace a column object after the
    ''' constructor has set it.
    ''' </summary>
    Public Property Code_F_Dore As EMVC.V_Object
    Public Property Name_F_Dore As EMVC.V_Object
    Public Property Name_F_DB As EMVC.V_Object
    Public Property Darad_Maliat As EMVC.V_Object
    Public Property Level_U As EMVC.V_Object
    Public Property Status As EMVC.V_Object
    Public Property Code_User As EMVC.V_Object
    Public Property Code_Shobe As EMVC.V_Object
    Public Property Date_Update As EMVC.V_Object
    Public Property Save_Setting As EMVC.V_Object
End Class
