Imports CRM.Z_MVC.MVC_Classes

''' <summary>
''' کارهای میز کار پنجره اصلی که فرمهای دیگر هم صدا می زنند: شمار تولدهای امروز، بازخوانی لیستهای
''' یادداشت و ارجاع و باز کردن پنجره یک رویداد.
''' </summary>
Module MdiMainForm_Events
    Public Const winHide As Integer = &H10000
    Public Const winBlend As Integer = &H80000

    ''' <summary>
    ''' شمار مخاطبانی که امروز (ماه و روز) تولدشان است روی نوار وضعیت؛ بدون تولد برچسب پنهان است.
    ''' </summary>
    Public Sub Main_SMS_Date(ByVal Lbl As ToolStripStatusLabel)
        Dim Count As Long = Mdls_SMS.MDL_SMS_Date_Count(frm_ST_Load, Table_Type.C_Contacts, Right(MeDate, 5))
        Lbl.Text = "سالروز تولد برای " & Count & " مخاطب"
        Lbl.Visible = Count > 0
    End Sub

    Public Sub Main_RENMENO_Note(ByVal IS_First As Boolean)
        MdiMainForm.RENMENO_Note(IS_First)
    End Sub
    Public Sub Main_RENMENO_Erja(ByVal IS_First As Boolean)
        MdiMainForm.RENMENO_Erja(IS_First)
    End Sub

    ''' <summary>
    ''' پنجره رویداد: یادداشت، ارجاع، تماس یا فهرست پاراف (پاراف های یادداشت Code_C_Notes یا ارجاع
    ''' Code_C_Tamas_Erja) در جای xTop، xLeft؛ IS_Dialog آن را محاوره ای باز می کند.
    ''' </summary>
    Public Sub Main_Event_Click(ByVal Meform As Form, ByVal Noe As Event_Class.Event_Type, ByVal Code As Long, ByVal xTop As Integer, ByVal xLeft As Integer, ByVal IS_Dialog As Boolean, ByVal Code_C_Notes As Long, ByVal Code_C_Tamas_Erja As Long, ByVal Code_Other As Long)
        Dim Frm As Form = Nothing
        Select Case Noe
            Case Event_Class.Event_Type.ET_Note : Frm = New frm_E_Note(xTop, xLeft, Code)
            Case Event_Class.Event_Type.ET_Tamas_Erja : Frm = New Frm_E_Tamas_Erja(xTop, xLeft, Code)
            Case Event_Class.Event_Type.ET_Tamas : Frm = New frm_E_Tamas(xTop, xLeft, Code)
            Case Event_Class.Event_Type.ET_Paraf : Frm = New frm_E_Paraf_List(xTop, xLeft, Code_C_Notes, Code_C_Tamas_Erja)
        End Select
        If Frm Is Nothing Then Exit Sub
        If IS_Dialog Then
            Frm.ShowDialog(Meform)
        Else
            Frm.Show(Meform)
        End If
    End Sub

    ''' <summary>پنهان کردن پنجره؛ با winBlend پیش از آن در Time میلی ثانیه محو می شود.</summary>
    Public Sub AnimateWindow(ByVal hWnd As Integer, ByVal Time As Integer, ByVal Flags As Integer)
        Dim Frm As Form = TryCast(Control.FromHandle(New IntPtr(hWnd)), Form)
        If Frm Is Nothing Then Exit Sub
        If (Flags And winBlend) = winBlend Then
            For I As Integer = 10 To 0 Step -1
                Frm.Opacity = I / 10
                Threading.Thread.Sleep(Time \ 10)
            Next
        End If
        If (Flags And winHide) = winHide Then Frm.Hide()
    End Sub
End Module
