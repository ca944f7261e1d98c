' Describes one table-backed entity, read from the view named in Z_Name_Table, as a set of
' V_Object column descriptors plus table-level metadata inherited from MVC_Classes. The
' constructor builds each descriptor from its column name, display caption, data type, length, a
' flag and a list-view mode, then fills in the metadata. Every V_Object property stays Nothing
' until the constructor assigns it.
Imports RALVELIN.EMVC.EMVC

Public Class Cls_K_Kala
	Inherits MVC_Classes

			Public Sub New()

		' The first argument of each descriptor repeats its property name, and Z_Name_PK and
		' Z_Name_Caption below refer to these strings. Renaming a column means changing all the
		' matching places.
		Me.Code_K_Kala = New V_Object("Code_K_Kala", "کد کالا", V_Object.DataType.Numeric, 0, True, V_Object.List_View_Type.Show)
		Me.Name_K_Kala = New V_Object("Name_K_Kala", "نام کالا", V_Object.DataType.String, 70, True, V_Object.List_View_Type.Show)
		Me.SN_K_Kala = New V_Object("SN_K_Kala", "شناسه کارت شما", V_Object.DataType.String, 20, True, V_Object.List_View_Type.Show)
		Me.Matn_K_Kala = New V_Object("Matn_K_Kala", "توضیحات", V_Object.DataType.String, 50, True, V_Object.List_View_Type.Show)
		' This overload passes the flag before a Noe_Child value instead of a data type and
		' length. It is Edit_Only, so it appears on the edit form but not in the list.
		Me.Code_SL_Vahed = New V_Object("Code_SL_Vahed", "واحد شمارشی", True, Noe_Child.SL_Vahed, V_Object.List_View_Type.Edit_Only)
		Me.Price_K_Kala_1 = New V_Object("Price_K_Kala_1", "قیمت 1", V_Object.DataType.United_Mony, 0, True, V_Object.List_View_Type.Edit_Only)
		Me.Price_K_Kala_2 = New V_Object("Price_K_Kala_2", "قیمت 2", V_Object.DataType.United_Mony, 0, True, V_Object.List_View_Type.Edit_Only)
		Me.Price_K_Kala_3 = New V_Object("Price_K_Kala_3", "قیمت 3", V_Object.DataType.United_Mony, 0, True, V_Object.List_View_Type.Edit_Only)
		' Level_U is the only column set to Hide, and its caption is just its name.
		Me.Level_U = New V_Object("Level_U", "Level_U", V_Object.DataType.Combobox, 0, True, V_Object.List_View_Type.Hide)
		Me.Status = New V_Object("Status", "وضعیت", V_Object.DataType.Combobox, 0, True, V_Object.List_View_Type.Edit_Only)
		' Code_User and Code_Shobe use an overload that takes a number (200 or 202) and a trailing
		' False in place of a data type and length.
		Me.Code_User = New V_Object("Code_User", "ایجاد کننده", True, 200, V_Object.List_View_Type.Edit_Only, False)
		Me.Code_Shobe = New V_Object("Code_Shobe", "شعبه ایجاد کننده", True, 202, V_Object.List_View_Type.Edit_Only, False)
		Me.Date_Update = New V_Object("Date_Update", "تاریخ به روز رسانی", V_Object.DataType.Date_Miladi, 0, True, V_Object.List_View_Type.Edit_Only)
		Me.Save_Setting = New V_Object("Save_Setting", "Save_Setting", V_Object.DataType.String, 50, True, V_Object.List_View_Type.Edit_Only)
		Me.Z_Type = Table_Type.K_Kala
		Me.Z_Caption = "Watch K_Kala"
		Me.Z_Name_Table = "V_K_Kala"
		' This must equal the first argument given to Code_K_Kala's descriptor.
		Me.Z_Name_PK = "Code_K_Kala"
		Me.Z_Name_Caption = "Name_K_Kala"
		Me.Z_Name_Form = "KALA"
		Me.IS_Identity = False
		Me.IS_Editable = True
	End Sub
	Public Property Code_K_Kala As V_Object
#Region "کد"

#End Region
	Public Property Name_K_Kala As V_Object
#Region "نام"

#End Region
	Public Property SN_K_Kala As V_Object
#Region "شناسه کارت شما"

#End Region
	Public Property Matn_K_Kala As V_Object
#Region "توضیحات"

#End Region
	Public Property Code_SL_Vahed As V_Object
#Region "واحد شمارشی"

#End Region
	Public Property Price_K_Kala_1 As V_Object
#Region "قیمت 1"

#End Region
	Public Property Price_K_Kala_2 As V_Object
#Region "قیمت 2"

#End Region
	Public Property Price_K_Kala_3 As V_Object
#Region "قیمت 3"

#End Region
	Public Property Level_U As V_Object
#Region "سطح دسترسی"

#End Region
	Public Property Status As V_Object
#Region "وضعیت"

#End Region
	Public Property Code_User As V_Object
#Region "ایجاد کننده"

#End Region
	Public Property Code_Shobe As V_Object
#Region "شعبه ایجاد کننده"

#End Region
	Public Property Date_Update As V_Object
#Region "تاریخ به روز رسانی"

#End Region
	Public Property Save_Setting As V_Object
#Region "SAVE_Setting"

#End Region
End Class
