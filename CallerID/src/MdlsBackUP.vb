''' <summary>
''' تنظیمات پشتیبانگیری (سطر Setting): فرمها آنها را از اینجا می خوانند و RALVELIN_Back با آنها پشتیبان
''' می گیرد.
''' </summary>
Module MdlsBackUP
    Public Back_UP_Dir As String
    Public Back_UP_Auto, Back_UP_Sub, Back_Client, Back_UP_Enc As Boolean

    Public Function MDL_Back_UP_Setting() As Boolean
        Dim DT As New DataTable
        If Not RALVELIN_Data.Open_Data(frm_ST_Load, DT, "Select * from Setting", True) Then Return False
        If DT.Rows.Count = 0 Then Return False
        With DT.Rows(0)
            Back_UP_Dir = .Item("Back_Dir").ToString
            Back_UP_Auto = CBool(.Item("Back_Auto"))
            Back_UP_Sub = CBool(.Item("Back_Sub"))
            Back_Client = CBool(.Item("Back_Client"))
            Back_UP_Enc = CBool(.Item("Back_Enc"))
            RALVELIN_Back.Back_UP_Pass = RALVELIN_Public.Mdl_DecryptStr(.Item("Back_Pass").ToString, Encript_Back)
        End With
        RALVELIN_Back.Back_UP_Dir = Back_UP_Dir
        RALVELIN_Back.Back_UP_Auto = Back_UP_Auto
        RALVELIN_Back.Back_UP_Sub = Back_UP_Sub
        RALVELIN_Back.Back_Client = Back_Client
        RALVELIN_Back.Back_UP_Enc = Back_UP_Enc
        Return True
    End Function
End Module
