''' <summary>
''' Holds five settable values with defaults: both Boolean flags false, the Int64 values 1 and 9,
''' and the Integer 15.
''' </summary>
Public Class Cls_F_Setting
    Public Property IS_Barcode As Boolean = False
    Public Property Anbar_Default As Int64 = 1
    Public Property Darsad_Mal As Int64 = 9
    Public Property Accept_Mojodi_Manfi As Boolean = False
    Public Property Num_Sabt_In_Faktor As Integer = 15
End Class
