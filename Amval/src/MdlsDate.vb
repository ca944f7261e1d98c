Module MdlsDate
    ''' <summary>تاریخ کاری (شمسی)؛ Mdl_Setting_File_Load آن را می گذارد و frm_ST_Load با آن می فهمد برنامه آغاز شده است.</summary>
    Public MeDate As String
End Module
