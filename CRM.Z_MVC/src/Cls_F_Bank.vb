' Describes the F_Bank table to the MVC_Classes base. The constructor builds one V_Object per
' column, then records the table's name, primary key, caption column, form name and flags.
Imports System.Runtime.CompilerServices
Imports RALVELIN.EMVC.EMVC

Public Class Cls_F_Bank
    Inherits MVC_Classes
    Public Sub New()
        Me.Code_F_Bank = New V_Object("Code_F_Bank", , V_Object.DataType.number)
        Me.Name_F_Bank = New V_Object("Name_F_Bank", , V_Object.DataType.Text,50)
        Me.Code_F_Dore = New V_Object("Code_F_Dore", , True,145)
        Me.Status = New V_Object("Status")

        Me.Z_Type = Table_Type.F_Bank
        Me.Z_Caption = "Alaki"
        Me.Z_Name_Table = "F_Bank"
        ' These are column names, not objects, so they must match the names given to Code_F_Bank
        ' and Name_F_Bank above.
        Me.Z_Name_PK = "Code_F_Bank"
        Me.Z_Name_Caption = "Name_F_Bank"
        Me.Z_Name_Form = "F_Bank"


        Me.IS_Identity = False
        Me.IS_Editable = False
    End Sub


    Public Property Code_F_Bank As V_Object

    Public Property Name_F_Bank As V_Object

    Public Property Code_F_Dore As V_Object

    Public Property Status As V_Object
End Class
