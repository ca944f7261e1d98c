' Sets up the program's shared state at start-up. It loads folders, the machine name and the date,
' reads company details from the Setting row, and registers the menu and permission entries in
' Short_z_Obj. It also opens the selection and calendar dialogs, which hand their result back
' through module variables rather than through return values from the forms. Both dialog helpers
' clear their shared variable before showing the form and read it afterwards, so a previous result
' cannot leak into the next call. Mdls_Object adds an append-only error log and the server address
' and port, which Dir_Server replaces with values from Setting when its query succeeds.
Imports RALVELIN.Public
Imports RALVELIN.Data
Module Mdls_CallerID
    ''' <summary>
    ''' Eleven elements, indices 0 to 10, each declared without a type and so holding Object.
    ''' </summary>
    Public SQL_Erja(10)
    Public Code_Note_T As Long
    ''' <summary>
    ''' Return channel for MDL_K_Taghvim: cleared before the calendar form is shown and read back
    ''' once MDL_Form_Load returns.
    ''' </summary>
    Public K_Date_TG As String

    Enum Zen_Noe_Prv
        zn_P_Users = 1
        zn_C_Out = 10
        zn_C_IN = 11
        zn_C_Mis = 12
        Search = 15
        Call_Dtl = 16
    End Enum

    ''' <summary>
    ''' Runs the folder setup first, then records the machine name and the current date through
    ''' RALVELIN_Date; there is no failure path, so the result is always True.
    ''' </summary>
    Function Mdl_Setting_File_Load() As Boolean
        Call Mdl_Dir_LoadDir()
        ComputerName = My.Computer.Name
        MeDate = RALVELIN_Date.Mdl_Date_Load(Now)
        Return True
    End Function

    ''' <summary>
    ''' Returns False only when the query itself fails; an empty result leaves Company_Name,
    ''' Company_Desc, Company_ADD and Company_Logo as they were and still returns True.
    ''' </summary>
    Function Mdl_Setting_Data_load() As Boolean
        Dim DT_St As New DataSet

        If RALVELIN_Data.Open_Data(frm_ST_Setting, DT_St, "Select * from Setting Where Code_Set = 1", Nothing, "DB") = False Then
            Return False
        End If
        If DT_St.Tables(0).Rows.Count > 0 Then
            ' The company name is taken from the Titr_Report column, not from a column carrying
            ' its own name.
            RALVELIN_Public.Company_Name = DT_St.Tables(0).Rows(0).Item("Titr_Report").ToString
            RALVELIN_Public.Company_Desc = DT_St.Tables(0).Rows(0).Item("Company_Desc").ToString
            RALVELIN_Public.Company_ADD = DT_St.Tables(0).Rows(0).Item("Company_ADD").ToString
            ' The raw column value, which may be DBNull, is handed to MDL_Load_Image for
            ' conversion to an image.
            RALVELIN_Public.Company_Logo = MDL_Load_Image(DT_St.Tables(0).Rows(0).Item("Company_Logo"))
        End If
        Return True
    End Function

    ''' <summary>
    ''' Fills fixed slots of Short_z_Obj, with each zID_Sc set equal to its index. Slots not
    ''' assigned here (3 to 94, 99, 108 to 199, 204) are left as they were, so a new entry needs an
    ''' unused index.
    ''' </summary>
    Sub MDL_Short_Load()
        Dim I
        '---------------------------------------------------------------------------------------------------------------------------
        I = 1
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        ' Some entries take zName from a Z_SH.Noe_RENMENO member name and the rest from a literal
        ' form name; either way zName ends up a plain string key.
        RALVELIN_User.Short_z_Obj(I).zName = Z_SH.Noe_RENMENO.CI_Line.ToString
        RALVELIN_User.Short_z_Obj(I).zCaption = "تعریف خطوط تلفن"
        RALVELIN_User.Short_z_Obj(I).Visible = True

        I = 2
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "frm_T_Soft"
        RALVELIN_User.Short_z_Obj(I).zCaption = "تنظیمات نرم افزارهای خارجی"
        RALVELIN_User.Short_z_Obj(I).Visible = True
        '0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0
        I = 95
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "frm_ST_G_Taghvim"
        RALVELIN_User.Short_z_Obj(I).zCaption = "تقویم"
        RALVELIN_User.Short_z_Obj(I).Visible = True
        '0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0
        I = 96
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "frm_ST_Setting"
        RALVELIN_User.Short_z_Obj(I).zCaption = "تنظيمات برنامه"
        RALVELIN_User.Short_z_Obj(I).Visible = True
        '0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0
        I = 97
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "frm_ST_Back_UP_Setting"
        RALVELIN_User.Short_z_Obj(I).zCaption = "تنظيمات پشتيانگيري"
        RALVELIN_User.Short_z_Obj(I).Visible = True
        '0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0
        I = 98
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = Z_SH.Noe_RENMENO.ST_Taghvim.ToString
        RALVELIN_User.Short_z_Obj(I).zCaption = "تعريف مناسبتها"
        RALVELIN_User.Short_z_Obj(I).Visible = True
        '0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0
        I = 100
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "frm_ST_Back_Up"
        RALVELIN_User.Short_z_Obj(I).zCaption = "پشتيبانگيري از اطلاعات"
        RALVELIN_User.Short_z_Obj(I).Visible = True
        '0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0
        I = 101
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "MD_Restore_Data"
        RALVELIN_User.Short_z_Obj(I).zCaption = "بازيابي اطلاعات"
        RALVELIN_User.Short_z_Obj(I).Visible = True
        '0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0
        I = 102
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "frm_ST_SQL"
        RALVELIN_User.Short_z_Obj(I).zCaption = "SQL پردازشگر فرامين"
        RALVELIN_User.Short_z_Obj(I).Visible = True
        '0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0
        I = 103
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = Z_SH.Noe_RENMENO.User_Setting.ToString
        RALVELIN_User.Short_z_Obj(I).zCaption = "تعريف كاربران"
        RALVELIN_User.Short_z_Obj(I).Visible = True
        '0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0
        I = 104
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "frm_ST_G_User"
        RALVELIN_User.Short_z_Obj(I).zCaption = "گزارش كاربران"
        RALVELIN_User.Short_z_Obj(I).Visible = True
        '0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0
        I = 105
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "frmSubsystem"
        RALVELIN_User.Short_z_Obj(I).zCaption = "زير سيستمها"
        RALVELIN_User.Short_z_Obj(I).Visible = True
        '0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0
        I = 106
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "frm_ST_User_Setting"
        RALVELIN_User.Short_z_Obj(I).zCaption = "تغيير مشخصات كاربر"
        RALVELIN_User.Short_z_Obj(I).Visible = True
        '0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0
        I = 107
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "frm_G_Contact"
        RALVELIN_User.Short_z_Obj(I).zCaption = "گزارش تماسها"
        RALVELIN_User.Short_z_Obj(I).Visible = True
        '0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0_0

        I = 200
        ' Entries from index 200 up are registered with Visible False, while every entry below 200
        ' is Visible True.
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "User_Delete"
        RALVELIN_User.Short_z_Obj(I).zCaption = "اجازه حذف اطلاعات"
        RALVELIN_User.Short_z_Obj(I).Visible = False
        '---------------------------------------------------------------------------------------------------------------------------
        I = 201
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "User_BGN"
        RALVELIN_User.Short_z_Obj(I).zCaption = "اجازه بايگاني اطلاعات"
        RALVELIN_User.Short_z_Obj(I).Visible = False
        '---------------------------------------------------------------------------------------------------------------------------
        I = 202
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "User_Edit"
        RALVELIN_User.Short_z_Obj(I).zCaption = "اجازه اصلاح اطلاعات"
        RALVELIN_User.Short_z_Obj(I).Visible = False
        '---------------------------------------------------------------------------------------------------------------------------
        I = 203
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "User_New"
        RALVELIN_User.Short_z_Obj(I).zCaption = "اجازه ايجاد اطلاعات"
        RALVELIN_User.Short_z_Obj(I).Visible = False
        '---------------------------------------------------------------------------------------------------------------------------
        I = 205
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "User_Report"
        RALVELIN_User.Short_z_Obj(I).zCaption = "اجازه گزارشگيري"
        RALVELIN_User.Short_z_Obj(I).Visible = False
        '---------------------------------------------------------------------------------------------------------------------------
        I = 206
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "User_SMS"
        RALVELIN_User.Short_z_Obj(I).zCaption = "اجازه ارسال پيامك"
        RALVELIN_User.Short_z_Obj(I).Visible = False
        '---------------------------------------------------------------------------------------------------------------------------
        I = 207
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "User_Report_Edit"
        RALVELIN_User.Short_z_Obj(I).zCaption = "اجازه اصلاح گزارشات"
        RALVELIN_User.Short_z_Obj(I).Visible = False
        '---------------------------------------------------------------------------------------------------------------------------
        I = 208
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "User_Report_Save"
        RALVELIN_User.Short_z_Obj(I).zCaption = "اجازه مديريت گزارشات"
        RALVELIN_User.Short_z_Obj(I).Visible = False
        '---------------------------------------------------------------------------------------------------------------------------
        I = 209
        RALVELIN_User.Short_z_Obj(I).zID_Sc = I
        RALVELIN_User.Short_z_Obj(I).zName = "User_SMS_Timer"
        RALVELIN_User.Short_z_Obj(I).zCaption = "اجازه دریافت پيامك"
        RALVELIN_User.Short_z_Obj(I).Visible = False
    End Sub

    ''' <summary>
    ''' Returns the code chosen in frm_MSH, or 0 when the permission check fails or the dialog
    ''' closes with anything but OK, so 0 means nothing was selected.
    ''' </summary>
    Function MDL_Form_RENMENO(ByVal MeForm As Form, ByVal cNoe_Form As Z_SH.Noe_RENMENO, _
                            Optional ByVal Main_IS_Select As Boolean = False, _
                            Optional ByVal cIs_User As Boolean = False, _
                            Optional ByVal SQL_Filter As String = Nothing) As Long
        Dim MSH
        ' With cIs_User set, the permission check on the form's name runs first, and the dialog is
        ' never built if it fails.
        If cIs_User Then
            If RALVELIN_User.Mdl_User_FormS(cNoe_Form.ToString, True) = False Then
                Return 0
            End If
        End If
        MSH = New frm_MSH(cNoe_Form, Main_IS_Select, SQL_Filter)
        ' MSH_Code is cleared before the dialog opens so that a code left from an earlier call
        ' cannot be returned when this dialog sets none.
        MSH_Code = VariantType.Empty
        Dim R_Dlg As Windows.Forms.DialogResult = MSH.ShowDialog
        ' Disposing before reading the result works because the code is held in the module
        ' variable MSH_Code, not in the form.
        MSH.Dispose()
        If R_Dlg = Windows.Forms.DialogResult.OK Then
            Dim R_MSH_Code As VariantType = MSH_Code
            ' Cleared again after copying, so the next caller starts from an empty value.
            MSH_Code = VariantType.Empty
            Return R_MSH_Code
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Opens the calendar form for Date_V and returns whatever is in K_Date_TG after MDL_Form_Load
    ''' returns, or Nothing when the form leaves it unset.
    ''' </summary>
    Function MDL_K_Taghvim(ByVal Meform As Form, ByVal Date_V As String)
        K_Date_TG = Nothing
        Dim ff As New frm_ST_G_Taghvim(0, Date_V)
        MDL_Form_Load(Meform, ff, True, True)
        Return K_Date_TG
    End Function


End Module

Module Mdls_Object
    ''' <summary>
    ''' A relative name, so the log file is created in the process's current directory.
    ''' </summary>
    Private ErrorDir As String = "Error.log"
    Public LogDir As String = "Log.log"
    ''' <summary>
    ''' These defaults stay in effect when the Setting row cannot be read.
    ''' </summary>
    Public IP_Name As String = "127.0.0.1"
    Public IP_PORT As Integer = 2356

    ''' <summary>
    ''' Appends one comma-separated record to the error log: exception text, its source, the current
    ''' time and the caller's label. It uses the fixed file number 99.
    ''' </summary>
    Sub Error_Save(ByVal ErrObJ As Exception, ByVal Err_Sender As String)
        ' Keeps a logging failure, such as a locked file, from raising inside a handler that is
        ' already dealing with an error.
        On Error Resume Next
        FileOpen(99, ErrorDir, OpenMode.Append)
        WriteLine(99, ErrObJ.ToString, ErrObJ.Source, Now, Err_Sender)
        FileClose(99)
    End Sub

    Function Dir_Server() As Boolean
        Try
            ' The address and port are kept in the Setting row, where Mdl_Setting_Update_Master
            ' stores them (2356, '127.0.0.1'); without the row the defaults stay.
            IP_Name = If(RALVELIN_Data.Find_Dual_Data(Nothing, "Select IP_Server, Port_Server From Setting Where Code_Set = 1", IP_PORT), IP_Name)
            Return True
        Catch ex As Exception
            ' Any exception is logged under the label Dir_Server and reported as False, with
            ' IP_Name left unchanged.
            Error_Save(ex, "Dir_Server")
            Return False
        End Try
    End Function

End Module
