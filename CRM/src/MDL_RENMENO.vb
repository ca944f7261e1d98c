' Loads data for list grids, the dashboard viewer and two scheduler windows, and handles the
' schedulers' edit events. RENMENO_Classes turns a table type into a class object and builds its
' select query with an optional TOP, a search filter and primary-key ordering. It then runs the
' query with @STID and @STType parameters and hands the result to the grid. The two scheduler
' loaders read resources and appointments into lists. They either open a modal frm_Scheduler wired
' to the edit handlers or, when refreshing, return the lists through their ByRef arguments. Each
' edit handler opens an entry form and, when it closes with Yes, reloads its loader in refresh
' mode and pushes the new lists back onto the scheduler that raised the event.
Imports CRM.Z_MVC

Module MDL_RENMENO

    ''' <summary>
    ''' xCls_Object is replaced by the class loaded for Noe_Table, so the caller gets back the
    ''' object that built the query and that E_RENMENO_BED later uses. If Open_Data reports failure,
    ''' the method returns before the grid is touched.
    ''' </summary>
    Public Sub RENMENO_Classes(ByVal Meform As Form, ByRef MSH As RALVELIN.Tools.RALVELINDataGridView, Noe_Table As Z_MVC.MVC_Classes.Table_Type, ByRef xCls_Object As RALVELIN.EMVC.EMVC, ByVal xCode_Data As Long, ByVal xIS_Top As Boolean, Optional ByVal Name_tmp_G_Report As String = Nothing, Optional ByVal Z_SQL_Option As String = Nothing)

        Dim Tbl_Data As New DataTable, Div_Text As String
        Dim Query As String, TOP As String = Nothing
        Dim SQL_Params As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Dim Type_Seach As SqlDbType, F_T As String, F_Nms As String

        xCls_Object = Load_Class(Noe_Table)
        ' A report name aliases the table: with Name_tmp_G_Report "#R" and Z_Name_Table
        ' "Contacts", the table becomes "#R AS Contacts", so the query reads the report table
        ' under the class's usual name.
        If Name_tmp_G_Report <> Nothing Then
            xCls_Object.Z_Name_Table = Name_tmp_G_Report & " AS " & xCls_Object.Z_Name_Table
        End If
        '========IS_Test
        If Name_tmp_G_Report = "2" Then
            Clipboard.SetText(xCls_Object.Create_Table)
            Clipboard.SetText(xCls_Object.Create_Save_Params)
            Clipboard.SetText(xCls_Object.Create_Load_Params)
        End If


        ' TOP is built only when xIS_Top is set; otherwise Nothing is passed to RENMENO_SQL.
        If xIS_Top = True Then
            TOP = " TOP " & MSH.TOP_Count
        End If
        ' The extra option is appended after a space to the option text already on the loaded
        ' class rather than replacing it.
        xCls_Object.Z_SQL_Option &= " " & Z_SQL_Option

        ' Custome_RENMENO is asked for index 0 and index 1 of the same table name. Both results
        ' feed RENMENO_SQL, and the second, upper-cased when present, also feeds Fill_Find.
        F_T = Custome_RENMENO(xCls_Object.Z_Name_Table, 0)
        F_Nms = Custome_RENMENO(xCls_Object.Z_Name_Table, 1)

        If F_Nms <> Nothing Then
            F_Nms = F_Nms.ToUpper
        End If
        Query = xCls_Object.RENMENO_SQL(TOP, , F_Nms, F_T)

        ' Fill_Find gets mode 0 while the search box holds text and mode 1 when it is empty.
        If MSH.txt_Find.Text.Length > 0 Then
            xCls_Object.Fill_Find(MSH.CMB_Find, 0, F_Nms)
        Else
            xCls_Object.Fill_Find(MSH.CMB_Find, 1, F_Nms)
        End If

        ' Find_SQL is called only when there is search text, and Type_Seach is passed to it. With
        ' no search text, Type_Seach keeps the enum default of 0 (SqlDbType.BigInt), so the Case
        ' Else branch below applies.
        If MSH.Find_text = "" Then
        Else
            Query &= xCls_Object.Find_SQL(MSH.CMB_Find.Text, Type_Seach)
        End If
        ' Text columns are matched by pattern, so "ali" becomes "%ali%"; every other type goes
        ' through Val, so "12ab" gives 12.
        Select Case Type_Seach
            Case SqlDbType.VarChar, SqlDbType.Char
                Div_Text = "%" & MSH.Find_text & "%"
            Case Else
                Div_Text = Val(MSH.Find_text)
        End Select
        ' Primary-key order is stored on the grid first, and what is appended to the query is the
        ' grid's Order_SQL_Fun result.
        MSH.Order_SQL = " ORDER BY " & xCls_Object.Z_Name_PK
        Query &= MSH.Order_SQL_Fun

        ' Both parameters are added on every call, whether or not a search clause was appended.
        ' @STID carries the search value typed by Type_Seach, and @STType carries the numeric
        ' value of the table type.
        SQL_Params.Add("@STID", Type_Seach, Div_Text)
        SQL_Params.Add("@STType", SqlDbType.Int, Noe_Table)

        If E_Data.Open_Data(Meform, Tbl_Data,
                            Query, SQL_Params.Params) = False Then Exit Sub

        MSH.Initialize_DB(Tbl_Data)
        ' Columns are auto-sized only for users whose Sanad_View flag is set.
        If E_User.z_User.Sanad_View = True Then
            MSH.Grid.ColumnAutoSizeMode = 1
            MSH.Grid.ColumnAutoResize = True
            MSH.Grid.AutoSizeColumns()
        End If
        E_RENMENO_BED(xCls_Object, MSH)
    End Sub

    ''' <summary>
    ''' Given a DataSet, the viewer is built from it directly. Otherwise it gets the Dashboard
    ''' folder under the application directory and a connection description copied from E_Data. The
    ''' wait message is removed right after Show, which returns without waiting for the viewer to
    ''' close.
    ''' </summary>
    Public Sub Load_Dashboard(ByVal Meform As Form, Optional ByVal myDataTable As DataSet = Nothing)

        E_Public.Mdl_Wait(Meform, "لطفا چند لحظه صبر كنيد...")

        If myDataTable IsNot Nothing Then
            Dim mfrm As New RALVELIN.Dashboard.frm_D_Viewer(myDataTable)
            mfrm.Show(Meform)
            E_Public.Mdl_Wait_Remove(Meform)
        Else
            Dim Sql_Con As New RALVELIN.Public.Poblic.SQL_Conn
            Sql_Con.db_Server = E_Data.db_ServerName
            Sql_Con.db_Database = E_Data.db_Name
            Sql_Con.db_Username = E_Data.db_UserName
            Sql_Con.db_Pass = E_Data.db_Password

            Dim mfrm As New RALVELIN.Dashboard.frm_D_Viewer(My.Application.Info.DirectoryPath & "\Dashboard\", Sql_Con)
            mfrm.Show(Meform)
            E_Public.Mdl_Wait_Remove(Meform)
        End If
    End Sub

    Public Sub Load_Scheduler_Nobat(ByVal Meform As Form, ByVal IS_Refresh As Boolean, Optional ByRef x_Resources As Object = Nothing, Optional ByRef x_Appointments As Object = Nothing)

        ' The thread's culture, UI culture and resource culture are switched to Persian before the
        ' scheduler is built. They stay switched for the rest of the thread's work.
        System.Threading.Thread.CurrentThread.CurrentCulture =
         New System.Globalization.CultureInfo("fa")
        System.Threading.Thread.CurrentThread.CurrentUICulture =
            New System.Globalization.CultureInfo("fa")
        My.Resources.Culture =
            System.Threading.Thread.CurrentThread.CurrentCulture

        Dim Cls_Nobat As New Cls_K_Nobat
        Dim SQL_Params As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Dim Tbl_Data As New DataTable

        Dim Resources_list As New List(Of RALVELIN.Dashboard.frm_Scheduler.Z_Resource)
        Dim Appointments_list As New List(Of RALVELIN.Dashboard.frm_Scheduler.Z_Appointment)

        '==========Resources
        Tbl_Data = MDL_MVC.E_Get_Child(Meform, MVC_Classes.Noe_Child.N_Resources_Classes_Name, True)
        If Tbl_Data IsNot Nothing Then
            For i As Integer = 0 To Tbl_Data.Rows.Count - 1
                Resources_list.Add(New RALVELIN.Dashboard.frm_Scheduler.Z_Resource(Tbl_Data.Rows(i)(0), Tbl_Data.Rows(i)(1)))
            Next
        End If
        '==========Class

        Tbl_Data = MDL_MVC.E_Data_Select(Meform, Cls_Nobat, SQL_Params)
        If Tbl_Data IsNot Nothing Then
            For i As Integer = 0 To Tbl_Data.Rows.Count - 1
                Dim x_Appointment = New RALVELIN.Dashboard.frm_Scheduler.Z_Appointment
                x_Appointment.ID = Tbl_Data.Rows(i)(Cls_Nobat.Code_K_Nobat.DB_Name)
                x_Appointment.Start = Tbl_Data.Rows(i)(Cls_Nobat.Time_1.DB_Name)
                x_Appointment.END = Tbl_Data.Rows(i)(Cls_Nobat.Time_2.DB_Name)
                ' The subject is the contact's name, read through the contacts class.
                Dim xContact As New Cls_Contacts
                If MDL_MVC.E_Data_Select(Meform, xContact, Val(E_Public.Null_Load(Tbl_Data.Rows(i)(Cls_Nobat.Code_Contacts.DB_Name)))) Then x_Appointment.Subject = xContact.Name_Contacts.Value & " " & xContact.Fame_Contacts.Value_NotNull
                x_Appointment.Description = Tbl_Data.Rows(i)(Cls_Nobat.Matn_K_Nobat.DB_Name)
                x_Appointment.Location = ""
                x_Appointment.ResourceId = Tbl_Data.Rows(i)(Cls_Nobat.Code_SL_Reserv.DB_Name)
                ' Label and status key 2 mark these as Nobat entries; the user scheduler uses 3
                ' for meetings and 4 for notes.
                x_Appointment.LabelKey = 2
                x_Appointment.StatusKey = 2
                Appointments_list.Add(x_Appointment)
            Next
        End If


        ' On a first load, the scheduler opens modally with the Nobat handlers attached. On
        ' refresh nothing is shown, and the lists go back through the ByRef Object arguments so
        ' the handlers can assign them to the sender.
        If Not IS_Refresh Then
            Dim Schd As New RALVELIN.Dashboard.frm_Scheduler(Resources_list, Appointments_list)
            AddHandler Schd.Z_Jop_Click, AddressOf Scheduler_Nobat_Edit
            AddHandler Schd.Z_Notes_Click, AddressOf Scheduler_Nobat_Notes_Edit
            Schd.ShowDialog(Meform)
            Schd = Nothing
        Else
            x_Resources = Resources_list
            x_Appointments = Appointments_list
        End If
    End Sub

    Public Sub Load_Scheduler_User(ByVal Meform As Form, ByVal IS_Refresh As Boolean, Optional ByRef x_Resources As Object = Nothing, Optional ByRef x_Appointments As Object = Nothing)

        System.Threading.Thread.CurrentThread.CurrentCulture =
         New System.Globalization.CultureInfo("fa")
        System.Threading.Thread.CurrentThread.CurrentUICulture =
            New System.Globalization.CultureInfo("fa")
        My.Resources.Culture =
            System.Threading.Thread.CurrentThread.CurrentCulture

        Dim SQL_Params As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Dim Tbl_Data As New DataTable

        Dim Resources_list As New List(Of RALVELIN.Dashboard.frm_Scheduler.Z_Resource)
        Dim Appointments_list As New List(Of RALVELIN.Dashboard.frm_Scheduler.Z_Appointment)

        '==========Resources
        Dim Cls_User_Setting As New Cls_User_Setting
        ' Every user setting row becomes a resource keyed by user code, so meetings and notes are
        ' placed by their user columns.
        Tbl_Data = MDL_MVC.E_Data_Select(Meform, Cls_User_Setting, SQL_Params)
        If Tbl_Data IsNot Nothing Then
            For i As Integer = 0 To Tbl_Data.Rows.Count - 1
                Resources_list.Add(New RALVELIN.Dashboard.frm_Scheduler.Z_Resource(Tbl_Data.Rows(i)(Cls_User_Setting.Code_User.DB_Name), Tbl_Data.Rows(i)(Cls_User_Setting.Name_User.DB_Name)))
            Next
        End If

        '==========Class
        Dim Cls_C_Meeting As New Cls_C_Meeting
        Tbl_Data = MDL_MVC.E_Data_Select(Meform, Cls_C_Meeting, SQL_Params)
        If Tbl_Data IsNot Nothing Then
            For i As Integer = 0 To Tbl_Data.Rows.Count - 1
                Dim x_Appointment = New RALVELIN.Dashboard.frm_Scheduler.Z_Appointment
                ' Meeting IDs are prefixed with "1" and note IDs with "2" so both kinds share one
                ' appointment list; meeting code 345 becomes "1345". Scheduler_User_Edit reads
                ' that first character to choose the form.
                x_Appointment.ID = "1" & Tbl_Data.Rows(i)(Cls_C_Meeting.Code_C_Meeting.DB_Name)
                x_Appointment.Start = Tbl_Data.Rows(i)(Cls_C_Meeting.Time_1.DB_Name)
                x_Appointment.END = Tbl_Data.Rows(i)(Cls_C_Meeting.Time_2.DB_Name)
                x_Appointment.Subject = Tbl_Data.Rows(i)(Cls_C_Meeting.Name_Contacts.DB_Name)
                x_Appointment.Description = Tbl_Data.Rows(i)(Cls_C_Meeting.Matn_C_Meeting.DB_Name)
                x_Appointment.Location = Tbl_Data.Rows(i)(Cls_C_Meeting.ADD_C_Meeting.DB_Name)
                x_Appointment.ResourceId = Tbl_Data.Rows(i)(Cls_C_Meeting.Code_User_Meeting.DB_Name)
                x_Appointment.LabelKey = 3
                x_Appointment.StatusKey = 3
                Appointments_list.Add(x_Appointment)
            Next
        End If

        Dim Cls_C_Notes As New Cls_C_Notes
        Tbl_Data = MDL_MVC.E_Data_Select(Meform, Cls_C_Notes, SQL_Params)
        If Tbl_Data IsNot Nothing Then
            For i As Integer = 0 To Tbl_Data.Rows.Count - 1
                Dim x_Appointment = New RALVELIN.Dashboard.frm_Scheduler.Z_Appointment
                x_Appointment.ID = "2" & Tbl_Data.Rows(i)(Cls_C_Notes.Code_C_Notes.DB_Name)
                x_Appointment.Start = Tbl_Data.Rows(i)(Cls_C_Notes.Time_C_Notes.DB_Name)
                ' Notes have only a start time, so End is left as Nothing and the subject is a
                ' fixed label.
                x_Appointment.END = Nothing
                x_Appointment.Subject = "یادداشت"
                x_Appointment.Description = Tbl_Data.Rows(i)(Cls_C_Notes.Matn_C_Notes.DB_Name)
                x_Appointment.Location = ""
                x_Appointment.ResourceId = Tbl_Data.Rows(i)(Cls_C_Notes.Code_User_Notes.DB_Name)
                x_Appointment.LabelKey = 4
                x_Appointment.StatusKey = 4
                Appointments_list.Add(x_Appointment)
            Next
        End If


        If Not IS_Refresh Then
            Dim Schd As New RALVELIN.Dashboard.frm_Scheduler(Resources_list, Appointments_list)
            AddHandler Schd.Z_Jop_Click, AddressOf Scheduler_User_Edit
            AddHandler Schd.Z_Notes_Click, AddressOf Scheduler_Notes_Edit
            Schd.ShowDialog(Meform)
            Schd = Nothing
        Else
            x_Resources = Resources_list
            x_Appointments = Appointments_list
        End If

    End Sub

    Private Sub Scheduler_User_Edit(ByVal Sender As Object, ByVal _Appointment As RALVELIN.Dashboard.frm_Scheduler.Z_Appointment, ByRef IS_Save As Boolean)
        Dim x_Resources As Object = Nothing
        Dim x_Appointments As Object = Nothing

        ' The first character of the ID picks the form and the rest is the record code: "1345"
        ' opens the meeting form for 345, and "27" opens the notes form for 7. With prefix 0, ID_
        ' stays 0 and the notes form opens with that code.
        Dim ID As Integer = Left(LTrim(_Appointment.ID), 1)
        Dim ID_ As Integer
        If ID > 0 Then
            ID_ = Mid(LTrim(_Appointment.ID), 2, 999)
        End If
        Select Case Left(LTrim(_Appointment.ID), 1)
            Case 1
                Dim Mfrm As New CRM.frm_C_Meeting(ID_, _Appointment.ResourceId, _Appointment.Start)
                If Mfrm.ShowDialog = Windows.Forms.DialogResult.Yes Then
                    IS_Save = True
                End If
            Case 0, 2
                Dim Mfrm As New CRM.frm_C_Notes(Nothing, ID_, True, _Appointment.ResourceId, _Appointment.Start)
                If Mfrm.ShowDialog = Windows.Forms.DialogResult.Yes Then
                    IS_Save = True
                End If
        End Select
        ' After a save, the user scheduler is rebuilt in refresh mode with the sender passed as
        ' the form. Its new lists are then assigned to the sender through late binding.
        If IS_Save = True Then
            Load_Scheduler_User(Sender, True, x_Resources, x_Appointments)
            Sender._Resources = x_Resources
            Sender._Appointments = x_Appointments
        End If
    End Sub

    ''' <summary>
    ''' Nobat appointments keep their plain record code as ID, so it is passed to frm_K_Nobat
    ''' unchanged along with the resource and start time.
    ''' </summary>
    Private Sub Scheduler_Nobat_Edit(ByVal Sender As Object, ByVal _Appointment As RALVELIN.Dashboard.frm_Scheduler.Z_Appointment, ByRef IS_Save As Boolean)
        Dim x_Resources As Object = Nothing
        Dim x_Appointments As Object = Nothing

        Dim Mfrm As New CRM.frm_K_Nobat(_Appointment.ID, _Appointment.ResourceId, _Appointment.Start)
        If Mfrm.ShowDialog = Windows.Forms.DialogResult.Yes Then
            Load_Scheduler_Nobat(Sender, True, x_Resources, x_Appointments)
            Sender._Resources = x_Resources
            Sender._Appointments = x_Appointments
            IS_Save = True
        End If
    End Sub

    ''' <summary>
    ''' Note clicks on the user scheduler open the notes form with the appointment's ID as given,
    ''' and reload the user scheduler after a Yes result.
    ''' </summary>
    Private Sub Scheduler_Notes_Edit(ByVal Sender As Object, ByVal _Appointment As RALVELIN.Dashboard.frm_Scheduler.Z_Appointment, ByRef IS_Save As Boolean)
        Dim x_Resources As Object = Nothing
        Dim x_Appointments As Object = Nothing

        Dim Mfrm As New CRM.frm_C_Notes(Nothing, _Appointment.ID, True, _Appointment.ResourceId, _Appointment.Start)
        If Mfrm.ShowDialog = Windows.Forms.DialogResult.Yes Then
            Load_Scheduler_User(Sender, True, x_Resources, x_Appointments)
            Sender._Resources = x_Resources
            Sender._Appointments = x_Appointments
            IS_Save = True
        End If
    End Sub


    ''' <summary>
    ''' Works like Scheduler_Notes_Edit but refreshes the Nobat scheduler, so notes edited from that
    ''' window reload Nobat data.
    ''' </summary>
    Private Sub Scheduler_Nobat_Notes_Edit(ByVal Sender As Object, ByVal _Appointment As RALVELIN.Dashboard.frm_Scheduler.Z_Appointment, ByRef IS_Save As Boolean)
        Dim x_Resources As Object = Nothing
        Dim x_Appointments As Object = Nothing

        Dim Mfrm As New CRM.frm_C_Notes(Nothing, _Appointment.ID, True, _Appointment.ResourceId, _Appointment.Start)
        If Mfrm.ShowDialog = Windows.Forms.DialogResult.Yes Then
            Load_Scheduler_Nobat(Sender, True, x_Resources, x_Appointments)
            Sender._Resources = x_Resources
            Sender._Appointments = x_Appointments
            IS_Save = True
        End If
    End Sub

End Module
