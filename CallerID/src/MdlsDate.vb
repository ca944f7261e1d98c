Module MdlsDate
    ''' <summary>تاریخ کاری (شمسی)؛ Mdl_Setting_File_Load آن را می گذارد.</summary>
    Public MeDate As String
End Module
