' A data-entry form for one outgoing record identified by TableCode, plus its list of copies, an
' optional embedded office document and its attachments. On load, the matching copy rows go into a
' session temp table and the record's fields are filled from the database. On save, the controls
' are validated and turned into parameters, and one named transaction writes the record, the
' document row, the rebuilt copy rows, the attachments and an event. The temp table is shared by
' load, the copy editor and save, and is dropped just before commit.
Imports CRM.Z_MVC
Imports CRM.Z_MVC.MVC_Classes
Imports RALVELIN.Data.Databank
Imports RALVELIN.EMVC.EMVC
Imports RALVELIN.Tools
Imports RALVELIN.Error
Imports RALVELIN.Data
Public Class frm_C_Andicator_Send
    Public TableCode As Long
    Private xCls_Object As New Cls_C_Andicator_Send
    Private xCls_C_Andicator_Copy As New Cls_C_Andicator_Copy
    Private xCls_Andicator_Docs As New Cls_C_Andicator_Docs
    ''' <summary>
    ''' The name of the temp table that holds this form's copy rows. frm_AN_Copy edits it and S_Data
    ''' copies it back into the real table.
    ''' </summary>
    Private TMP_Ronevesht As String

    Public Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        [Close]()
    End Sub
    ''' <summary>
    ''' Save_Visible only sets the starting state of the save button; L_Data can still hide or show
    ''' it.
    ''' </summary>
    Public Sub New(Optional ByVal TableCode As Long = 0, Optional Save_Visible As Boolean = True)
        MyBase.New()
        Me.TableCode = TableCode
        InitializeComponent()
        CmdSave.Visible = Save_Visible
        Me.Text = xCls_Object.Z_Caption
    End Sub
    ''' <summary>
    ''' xWith, xHeight and xLocation keep the office panel's geometry while it is maximized, so it
    ''' can be restored.
    ''' </summary>
    Dim xWith As Long
    Dim xHeight As Long
    Dim xLocation As Point
    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Z_User_Combo1.z_Load()
        Foriat_SC.SelectedIndex = 0
        Security_SC.SelectedIndex = 0
        Date_SC.Reset()
        ' The "#" prefix makes a SQL Server local temporary table, which is visible only to the
        ' connection that created it.
        TMP_Ronevesht = "#" & MdlsPoblic.E_Public.Get_TMP_Name("Copy", True)

        Dim xParam As New RALVELIN_ParametrCollection
        ' The copy rows whose send code equals TableCode are cloned into the temp table. The
        ' button caption shows their count only if that statement succeeds.
        xCls_Object.Code_C_Andicator_Send.Set_Param(xParam, TableCode, False)
        If MdlsPoblic.E_Data.ExecuteNonquery(Me, "Select * into " & TMP_Ronevesht & " from " & xCls_C_Andicator_Copy.Z_Name_Table & " Where " & xCls_Object.Code_C_Andicator_Send.DB_Name_Param(Nothing, " = "), CommandType.Text, xParam.Params, True, 0) Then
            cmd_Ronevesht.Text = "رونوشتها (" & MdlsPoblic.E_Data.Find_Data(Me, "Select Count(*) From " & TMP_Ronevesht) & ")"
        End If
        If TableCode > 0 Then
            L_Data()
        Else
            Code_C_Andicator_Send.Text = MDL_MVC.E_Data_Max(Me, xCls_Object)
        End If
    End Sub

    Public Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        ' Each check runs in order, and the first one that fails ends the save before the wait
        ' message appears or anything is written.
        If Not Code_C_Andicator_Send.Check_Validate(Nothing) Then Exit Sub
        If Not Code_User_SC.Check_Validate() Then Exit Sub
        If Not Z_Contact.Check_Validate() Then Exit Sub
        If Not Code_SL_Noe_Send.Check_Validate() Then Exit Sub
        If Not Code_User_SC2.Check_Validate() Then Exit Sub
        If Not Code_SL_Mozo.Check_Validate() Then Exit Sub

        MdlsPoblic.E_Public.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")


        ' On success the wait message is removed and DialogResult becomes Yes. The removal call
        ' after the If runs on both paths.
        If S_Data() Then
            MdlsPoblic.E_Public.Mdl_Wait_Remove(Me)
            Me.DialogResult = DialogResult.Yes
        End If
        MdlsPoblic.E_Public.Mdl_Wait_Remove(Me)
    End Sub

    Public Sub L_Data()
        ' If the record cannot be read, the method returns without touching the controls, the
        ' document or the attachments.
        If Not E_Data_Select(Me, xCls_Object, TableCode) Then Exit Sub
        Try
            ' The save button is hidden first and shown again only for either of the two assigned
            ' users or the record's own Code_User. A false result from Z_User_Combo1.L_Data then
            ' hides it regardless, because that check runs last.
            CmdSave.Visible = False
            Code_C_Andicator_Send.Value = xCls_Object.Code_C_Andicator_Send.Value
            Date_SC.Value = xCls_Object.Date_SC.Value
            Foriat_SC.Value = xCls_Object.Foriat_SC.Value
            Security_SC.Value = xCls_Object.Security_SC.Value
            Z_Contact.Value = xCls_Object.Code_Contacts.Value
            Code_SC_Dabir.Value = xCls_Object.Code_SC_Dabir.Value
            Atf_SC.Value = xCls_Object.Atf_SC.Value
            Peyro_SC.Value = xCls_Object.Peyro_SC.Value
            Code_User_SC.Value = xCls_Object.Code_User_SC.Value
            Code_User_SC2.Value = xCls_Object.Code_User_SC2.Value
            KeyMatn_SC.Value = xCls_Object.KeyMatn_SC.Value
            Code_SL_Mozo.Value = xCls_Object.Code_SL_Mozo.Value
            Code_SL_Noe_Send.Value = xCls_Object.Code_SL_Noe_Send.Value

            If Code_User_SC.ID = E_User.z_User.Code_User Then CmdSave.Visible = True
            If Code_User_SC2.ID = E_User.z_User.Code_User Then CmdSave.Visible = True
            If xCls_Object.Code_User.Value = E_User.z_User.Code_User Then CmdSave.Visible = True
            If Not Z_User_Combo1.L_Data(xCls_Object.Code_Shobe.Value, xCls_Object.Level_U.Value) Then CmdSave.Visible = False

        Catch ex As Exception
            ' The error is shown, but loading goes on to the document and the attachments.
            E_Error.Error_Box(ex, Me, True, "L_Data_" & Me.Text)
        End Try
        MdlsPoblic.E_Public.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        Dim xDoc_Param As New RALVELIN_ParametrCollection
        xCls_Andicator_Docs.Code_C_Andicator_Send.Set_Param(xDoc_Param, TableCode)
        Dim xDocs As DataTable = E_Data_Select(Me, xCls_Andicator_Docs, xDoc_Param)
        If xDocs IsNot Nothing AndAlso xDocs.Rows.Count > 0 Then
            xCls_Andicator_Docs.Load_From_DB(xDocs)
            ' The stored value is decrypted and split on CRLF, the reverse of Save_Word. For
            ' example, "r1" & vbCrLf & "w1" gives read password "r1" and write password "w1".
            Dim sp() As String = Split(E_Public.Mdl_DecryptStr(xCls_Andicator_Docs.G_ID_Docs.Value, Encrypt_Word), vbCrLf)
            Z_Office1.Read_Pass = sp(0)
            Z_Office1.Write_Pass = sp(1)
            Z_Office1.Load_From_Byte(xCls_Andicator_Docs.Data_Docs.Value)
        End If

        ' Attachments are looked up by TableCode together with the record's table name.
        Dim xRS() As RALVELIN.Tools.Z_Atach.File_Atach = Atach_Load_SQL(Me, TableCode, xCls_Object.Z_Name_Table)
        Z_Atach1.Load_Atach(xRS)


        MdlsPoblic.E_Public.Mdl_Wait_Remove(Me)

    End Sub
    Private Function S_Data() As Boolean
        Dim xSql As String = xCls_Object.Data_Save_SQL(TableCode, Nothing)
        Dim xParam As New RALVELIN_ParametrCollection
        ' @STID carries TableCode, which the SQL from Data_Save_SQL(TableCode, ...) uses.
        xParam.Add("@STID", SqlDbType.Int, TableCode, False, 0)

        xCls_Object.Code_C_Andicator_Send.Set_Param(xParam, Code_C_Andicator_Send.Value, False)
        xCls_Object.Date_SC.Set_Param(xParam, Date_SC.Value, False)
        xCls_Object.Foriat_SC.Set_Param(xParam, Foriat_SC.Value, False)
        xCls_Object.Security_SC.Set_Param(xParam, Security_SC.Value, False)
        xCls_Object.Code_Contacts.Set_Param(xParam, Z_Contact.Value, False)

        xCls_Object.Code_SC_Dabir.Set_Param(xParam, Code_SC_Dabir.Value, False)
        xCls_Object.Atf_SC.Set_Param(xParam, Atf_SC.Value, False)
        xCls_Object.Peyro_SC.Set_Param(xParam, Peyro_SC.Value, False)
        xCls_Object.Code_User_SC.Set_Param(xParam, Code_User_SC.Value, False)
        xCls_Object.Code_User_SC2.Set_Param(xParam, Code_User_SC2.Value, False)

        xCls_Object.KeyMatn_SC.Set_Param(xParam, KeyMatn_SC.Value, False)
        ' BGM and Status are always written as 1, whatever the form shows.
        xCls_Object.BGM.Set_Param(xParam, 1, False)
        xCls_Object.Code_SL_Mozo.Set_Param(xParam, Code_SL_Mozo.Value, False)
        xCls_Object.Code_SL_Noe_Send.Set_Param(xParam, Code_SL_Noe_Send.Value, False)
        xCls_Object.Status.Set_Param(xParam, 1, False)

        Z_User_Combo1.S_Data(xParam, "@Code_User", False)

        ' The transaction name combines a fixed prefix with ID_SYS_TMP, and commit and rollback
        ' use the same name.
        If MdlsPoblic.E_Data.Begin_Transaction("AN_SN" & ID_SYS_TMP) Then
            If MdlsPoblic.E_Data.ExecuteNonquery(Me, xSql, CommandType.Text, xParam.Params, True, 0) Then
                ' The document is saved under the numeric value of the code text; Val turns
                ' non-numeric text into 0.
                If Not Save_Word(Val(Code_C_Andicator_Send.Text)) Then GoTo ERROR_End

                ' A fresh parameter set is built for the copy table, with @STID again bound to
                ' TableCode. The old copy rows are deleted first, then Save_From_TMP inserts the
                ' temp table's rows using these same parameters.
                xParam = New RALVELIN_ParametrCollection
                xParam.Add("@STID", SqlDbType.Int, TableCode, False, 0)
                xCls_C_Andicator_Copy.Code_C_Andicator_Recive.Set_Param(xParam, vbNullString, True)
                xCls_C_Andicator_Copy.Code_C_Andicator_Send.Set_Param(xParam, Code_C_Andicator_Send.Value, False)
                If Not MdlsPoblic.E_Data.ExecuteNonquery(Me, "Delete from " & xCls_C_Andicator_Copy.Z_Name_Table & " Where " & xCls_C_Andicator_Copy.Code_C_Andicator_Send.DB_Name & "=@STID", CommandType.Text, xParam.Params, True, 0) Then GoTo ERROR_End

                If Not MdlsPoblic.E_Data.ExecuteNonquery(Me, xCls_C_Andicator_Copy.Save_From_TMP(TMP_Ronevesht), CommandType.Text, xParam.Params, True, 0) Then GoTo ERROR_End


                If Not Mdls_Andikator.Atach_Save_SQL(Me, Val(Code_C_Andicator_Send.Text), xCls_Object.Z_Name_Table, Z_Atach1.File_Atachs, TableCode) Then GoTo ERROR_End


                ' An event of type ET_AN_Send is logged under the record's code, inside the same
                ' transaction.
                If Not Event_Save(Me, Event_Class.Event_Type.ET_AN_Send, Val(Code_C_Andicator_Send.Text)) Then GoTo ERROR_End

                ' The result of the drop is not checked, and only the commit result is returned.
                MdlsPoblic.E_Data.Sql_Command(Me, "Drop TABLE " & TMP_Ronevesht, True, "", Nothing)
                Return MdlsPoblic.E_Data.Commit_Transaction("AN_SN" & ID_SYS_TMP)
            End If
' Every failed step inside the transaction jumps here to roll back. If the transaction cannot
' begin, the function falls through and returns the Boolean default, False.
ERROR_End:
            MdlsPoblic.E_Data.RollBack_Transaction(Me, "AN_SN" & ID_SYS_TMP)
            Return False
        End If
    End Function
    Public Function Save_Word(ByVal ID_Data As Long) As Boolean


        Dim xParam As New RALVELIN_ParametrCollection
        xParam.Add("@STID", SqlDbType.Int, TableCode, False, 0)
        If Not MdlsPoblic.E_Data.ExecuteNonquery(Me, "Delete from " & xCls_Andicator_Docs.Z_Name_Table & " Where " & xCls_Andicator_Docs.Code_C_Andicator_Send.DB_Name & "=@STID", CommandType.Text, xParam.Params, True, 0) Then
            Return False
        End If
        If Not Z_Office1.xOffice.IsOpened Then Return True
        Dim xSql As String = xCls_Andicator_Docs.Data_Save_SQL(0, Nothing)

        Dim Text_PMO As String = Z_Office1.Read_Pass & vbCrLf & Z_Office1.Write_Pass
        Text_PMO = MdlsPoblic.E_Public.Mdl_EncryptStr(Text_PMO, Encrypt_Word)

        xCls_Andicator_Docs.Code_C_Andicator_Send.Set_Param(xParam, ID_Data, False)
        xCls_Andicator_Docs.Data_Docs.Set_Param(xParam, Z_Office1.Save_Byte, False)
        xCls_Andicator_Docs.G_ID_Docs.Set_Param(xParam, Text_PMO, False)
        Return MdlsPoblic.E_Data.ExecuteNonquery(Me, xSql, CommandType.Text, xParam.Params, True, 0)

    End Function
    ''' <summary>
    ''' Leaving the Code_SC_Dabir field moves focus to Date_SC. The sender's name is read through
    ''' late binding.
    ''' </summary>
    Private Sub TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Code_SC_Dabir.Z_Keylost
        Select Case sender.Name
            Case Code_SC_Dabir.Name : Date_SC.Focus()

        End Select
    End Sub

    Private Sub cmdDaftar_Click(sender As Object, e As EventArgs) Handles cmdDaftar.Click
        ' The secretariat number comes from a database function, using the date, the project (this
        ' form has none: 0), the security index, the recipient and the signer. Quotes in the date
        ' are doubled, and non-numeric IDs become 0 through Val.
        Code_SC_Dabir.Text = MdlsPoblic.E_Data.Find_Data(Me, "Select dbo.Get_Dabir_Send('" & Replace(Date_SC.Text, "'", "''") & "',0," & Security_SC.SelectedIndex() & "," & Val(Z_Contact.ID) & "," & Val(Code_User_SC2.ID) & ")")

    End Sub

    ''' <summary>
    ''' The copy editor works directly on the temp table, and the count is read again after the
    ''' dialog closes so the caption stays current.
    ''' </summary>
    Private Sub cmd_Ronevesht_Click(sender As Object, e As EventArgs) Handles cmd_Ronevesht.Click
        Dim FMR As New frm_AN_Copy(TMP_Ronevesht)
        FMR.ShowDialog(Me)
        cmd_Ronevesht.Text = "رونوشتها (" & MdlsPoblic.E_Data.Find_Data(Me, "Select Count(*) From " & TMP_Ronevesht) & ")"
    End Sub

    ''' <summary>
    ''' On maximize, the panel's current geometry is saved and the panel then fills the form from
    ''' the top-left corner. On restore, the saved geometry is applied again.
    ''' </summary>
    Private Sub Z_Office1_Z_Change_Size(IS_Max As Boolean) Handles Z_Office1.Z_Change_Size
        If IS_Max = True Then
            xWith = GRP_Office.Width
            xHeight = GRP_Office.Height
            xLocation = GRP_Office.Location
            GRP_Office.Width = Me.Width
            GRP_Office.Height = Me.Height
            GRP_Office.Location = New Point(0, 0)
        Else
            GRP_Office.Width = xWith
            GRP_Office.Height = xHeight
            GRP_Office.Location = xLocation
        End If
    End Sub
End Class
