Imports CRM.Z_MVC.Cls_User_Setting
Imports CRM.Z_MVC.User

Imports RALVELIN.Error
Imports RALVELIN.Public
Imports RALVELIN.EMVC
Imports RALVELIN.Data.Databank
Imports RALVELIN.Tools

''' <summary>
''' Edits one user record and that user's permission checkboxes. Checkbox names carry the permission
''' IDs, which are saved as space-separated lists encrypted with a key built from the stored Pass
''' GUID and the user code. L_Data must rebuild that same key to decrypt them, so L_Data and S_Data
''' have to stay in step.
''' </summary>
Public Class frm_S_User
    Inherits RALVELIN.Tools.Form
    ''' <summary>
    ''' Disposing the form closes it without saving anything.
    ''' </summary>
    Public Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub
#Region "Variable Specific to the Activity of the Form"

    ''' <summary>
    ''' Holds the key of the record being edited; 0 means a new user, and Frm_Load then skips
    ''' L_Data.
    ''' </summary>
    Dim TableCode As Long
    ''' <summary>
    ''' Holds the Pass value read by L_Data. When the password is not changed, S_Data reuses it so
    ''' the permission strings keep the same encryption key.
    ''' </summary>
    Dim UserGuID As String
    Dim xCls_Object As New CRM.Z_MVC.Cls_User_Setting
    ''' <summary>
    ''' When True, every generated checkbox starts checked, and L_Data stops before loading the
    ''' saved permissions, so all boxes stay checked.
    ''' </summary>
    Dim IS_First_Setup As Boolean

#End Region
#Region "Load Form"
    Public Sub New(Optional TableCode As Long = 0, Optional IS_First_Setup As Boolean = False)
        Me.TableCode = TableCode
        ' This call is required by the designer.
        InitializeComponent()
        ' The caption comes from the model object. The same text is later used in the error tag
        ' and the user log entry.
        Me.Text = xCls_Object.Z_Caption
        Me.IS_First_Setup = IS_First_Setup
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MdlsPoblic.E_User.Mdl_Lelvel_Local(CMB_Sath, True)
        Me.Z_User_Combo1.z_Load()


        ' Each tab gets the permission IDs in its own range, and each call starts J at 0. IDs 301
        ' to 399 are not shown on any tab.
        Load_CheckBox(Me.TP_Khayer1, 1, 300)
        Load_CheckBox(Me.TP_Andikator, 400, 449)
        Load_CheckBox(Me.TP_Modir, 450, 479)
        Load_CheckBox(Me.TP_SMS, 480, 499)
        Load_CheckBox(Me.TP_User, 500, 549)
        If TableCode > 0 Then
            L_Data()
        Else
            ' A new record gets its code from E_Data_Max, which is called with this form and the
            ' model object.
            Me.txtCode.Text = MDL_MVC.E_Data_Max(Me, xCls_Object)
        End If
    End Sub
#End Region
    Private Sub Load_CheckBox(xTp As Object, xMin As Integer, xMax As Integer, Optional J As Integer = 0)
        Dim Chb As System.Windows.Forms.CheckBox
        Dim RowCol As Integer = 11

        For I = xMin To xMax
            ' Slots with no zName are skipped before J is incremented, so they leave no gap in the
            ' layout.
            If E_User.Short_z_Obj(I).zName = Nothing Then
                Continue For
            End If
            Chb = New System.Windows.Forms.CheckBox
            xTp.Controls.Add(Chb)
            Chb.Tag = E_User.Short_z_Obj(I).zName
            ' The "C" prefix is the link between the tabs and the saved data. Save_Check strips
            ' the first character of the name, and Load_Check adds "C" back before searching.
            Chb.Name = "C" & E_User.Short_z_Obj(I).zID_Sc
            Chb.Text = E_User.Short_z_Obj(I).zCaption
            Chb.Checked = IS_First_Setup

            Chb.Height = 22
            ' Width is always based on TP_Khayer1, whichever tab is passed, giving four columns.
            ' For example, a width of 840 gives (840-40)/4 = 200.
            Chb.Width = (TP_Khayer1.Width - 40) / 4
            Chb.Font = New Drawing.Font(Chb.Font.FontFamily, 9, System.Drawing.FontStyle.Bold)

            ' J picks the column in blocks of 11 (RowCol), and columns fill from right to left.
            ' For example, J=13 is column 2, so Top = 12 + 2*22*1.1 = 60.4, stored as 60. J of 44
            ' or more matches no case and keeps the default position.
            Select Case J
                Case Is < RowCol * 1

                    Chb.Top = 12 + J * Chb.Height * 1.1
                    Chb.Left = TP_Khayer1.Width - Chb.Width - 10
                Case Is < RowCol * 2

                    Chb.Top = 12 + (J - RowCol * 1) * Chb.Height * 1.1
                    Chb.Left = TP_Khayer1.Width - Chb.Width * 2 - 20
                Case Is < RowCol * 3

                    Chb.Top = 12 + (J - RowCol * 2) * Chb.Height * 1.1
                    Chb.Left = TP_Khayer1.Width - Chb.Width * 3 - 30
                Case Is < RowCol * 4

                    Chb.Top = 12 + (J - RowCol * 3) * Chb.Height * 1.1
                    Chb.Left = TP_Khayer1.Width - Chb.Width * 4 - 30
            End Select
            J += 1
        Next
    End Sub

#Region "Save Data"
    ''' <summary>
    ''' Builds the ID list from the checked boxes, each followed by a space. For example, checked
    ''' C12 and C40 give "12 40 ". If nothing is checked, the result stays Nothing.
    ''' </summary>
    Private Function Save_Check(ByVal xTP As Object)
        Dim Txt As String = Nothing
        For I = 0 To xTP.Controls.Count - 1
            If xTP.Controls.Item(I).Checked = True Then
                Txt = Txt & Mid(xTP.Controls.Item(I).Name, 2) & " "
            End If
        Next
        Save_Check = Txt
    End Function
    Private Sub Load_Check(ByVal xTP As Object, ByVal xSTR As String)
        Dim Txt As String = Nothing
        Dim L() As String
        Dim I As Integer

        ' Trim removes the trailing space that Save_Check adds, so Split does not produce an empty
        ' last item. IDs with no matching checkbox are ignored.
        L = Split(Trim(xSTR), " ")
        For I = LBound(L) To UBound(L)
            If xTP.Controls.Find("C" & L(I), False).Length > 0 Then
                xTP.Controls.Item("C" & L(I)).Checked = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' تكميل اطلاعات ثبت مشخصات از سمت كاربر جهت انتقال به كنترلر 
    ''' و بازگشت نتيجه جهت انجام فعاليت بيشتر
    ''' </summary>
    ''' <param name="sender">شیء ارسال کننده فرمان</param>
    ''' <param name="e">آرگومان های ارسالی از شیء ارسال کننده فرمان</param>
    ''' <remarks></remarks>
    Public Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        ' The checks run in order and stop at the first failure: code, name, unit, and then the
        ' password only when its boxes are enabled.
        If Not txtCode.Check_Validate(Nothing) Then
            Exit Sub
        End If

        If Not Name_User.Check_Validate(Nothing) Then
            Exit Sub
        End If
        If Not Code_G_Vahed.Check_Validate Then
            Exit Sub
        End If
        If txtPass1.Enabled Then
            If Not txtPass1.Check_Validate(Nothing) Then
                Exit Sub
            End If

            If txtPass1.Text <> txtPass2.Text Then
                E_Error.MDL_MsgBox("كلمه عبور با تكرار آن يكسان نمي باشد")
                MouseKeybord.Focus_(txtPass1)
                Exit Sub
            End If
        End If
        ' DialogResult.Yes is set only when S_Data reports a successful save.
        If S_Data() Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub

    Public Sub L_Data()
        ' Loads the record for TableCode into xCls_Object. If the load fails, the form keeps its
        ' defaults.
        If MDL_MVC.E_Data_Select(Me, xCls_Object, TableCode, Nothing, False, Nothing) = False Then
            Exit Sub
        End If
        Try
            With xCls_Object
                ' Whether Save is visible depends on what Z_User_Combo1.L_Data returns for the
                ' record's branch and level.
                Me.CmdSave.Visible = Z_User_Combo1.L_Data(.Code_Shobe.Value, .Level_U.Value)
                txtCode.Value = .Code_User.Value
                Name_User.Value = .Name_User.Value
                Code_G_Vahed.Value = .Code_G_Vahed.Value
                Internal_User.Value = .Internal.Value

                Mobile_User.Value = .Mobile_User.Value
                Email_User.Value = .Email_User.Value

                Z_Code_F_Sandogh.Value = .Code_F_Sandogh.Value_NotNull
                ' A positive cash box code checks CHB_Sandogh, whose handler enables
                ' Z_Code_F_Sandogh.
                If Z_Code_F_Sandogh.Value > 0 Then
                    Me.CHB_Sandogh.Checked = True
                End If

                Z_Pic1.Z_Load_Byte(.Pic_User.Value)

                Me.CHB_Pass.Enabled = True
                ' With CHB_Pass unchecked, the password boxes stay disabled (the handler runs if
                ' the state changes). S_Data then keeps the stored password instead of hashing a
                ' new one.
                Me.CHB_Pass.Checked = False
                UserGuID = .Pass.Value

                ' This must match the key material S_Data builds: the stored Pass GUID followed by
                ' the user code.
                Dim xPass As String = UserGuID & txtCode.Value

                If IS_First_Setup Then
                    Exit Sub
                End If

                Load_Check(TP_Khayer1, E_Public.Mdl_DecryptStr(CStr(.En_C1.Value).ToString, MdlsLock.Encript_Level & xPass))
                Load_Check(TP_Andikator, E_Public.Mdl_DecryptStr(CStr(.En_C2.Value).ToString, MdlsLock.Encript_Level & xPass))
                Load_Check(TP_Modir, E_Public.Mdl_DecryptStr(CStr(.En_C3.Value).ToString, MdlsLock.Encript_Level & xPass))
                Load_Check(TP_SMS, E_Public.Mdl_DecryptStr(CStr(.En_C4.Value).ToString, MdlsLock.Encript_Level & xPass))
                Load_Check(TP_User, E_Public.Mdl_DecryptStr(CStr(.PLW.Value).ToString, MdlsLock.Encript_Level & xPass))
                ' The level is stored as index plus one. For example, a decrypted "3" selects
                ' index 2.
                CMB_Sath.SelectedIndex = Val(E_Public.Mdl_DecryptStr(CStr(.LVU.Value).ToString, MdlsLock.Encript_Level & xPass)) - 1
            End With
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "L_Data_" & Me.Text)
        End Try
    End Sub
    Private Sub CHB_Pass_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_Pass.CheckedChanged

        Me.lbl1.Enabled = CHB_Pass.Checked
        Me.lbl2.Enabled = CHB_Pass.Checked
        Me.txtPass1.Enabled = CHB_Pass.Checked
        Me.txtPass2.Enabled = CHB_Pass.Checked
    End Sub
    Private Sub CHB_Sandogh_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_Sandogh.CheckedChanged
        Me.Z_Code_F_Sandogh.Enabled = CHB_Sandogh.Checked
    End Sub
    Private Function S_Data() As Boolean
        Dim xSQL As String = xCls_Object.Data_Save_SQL(TableCode, Nothing)

        ' A fresh upper-case GUID is made on every save, but it is used only when the password is
        ' being changed.
        Dim NewGID As String = System.Guid.NewGuid.ToString.ToUpper
        Dim UserGuID As String
        ' Changing the password switches the key to the new GUID, so every permission string is
        ' re-encrypted to match the new Pass value.
        If txtPass1.Enabled Then
            UserGuID = NewGID & txtCode.Value
        Else
            UserGuID = Me.UserGuID & txtCode.Value
        End If

        Dim En_C1 As String = E_Public.Mdl_EncryptStr(Save_Check(TP_Khayer1), MdlsLock.Encript_Level & UserGuID)
        Dim En_C2 As String = E_Public.Mdl_EncryptStr(Save_Check(TP_Andikator), MdlsLock.Encript_Level & UserGuID)
        Dim En_C3 As String = E_Public.Mdl_EncryptStr(Save_Check(TP_Modir), MdlsLock.Encript_Level & UserGuID)
        Dim En_C4 As String = E_Public.Mdl_EncryptStr(Save_Check(TP_SMS), MdlsLock.Encript_Level & UserGuID)
        ' En_C5 always stores an encrypted empty string.
        Dim En_C5 As String = E_Public.Mdl_EncryptStr("", MdlsLock.Encript_Level & UserGuID)
        Dim PLW As String = E_Public.Mdl_EncryptStr(Save_Check(TP_User), MdlsLock.Encript_Level & UserGuID)
        ' SelectedIndex+1 is encrypted, which L_Data reverses. For example, index 0 is saved as
        ' level 1.
        Dim LVU As String = E_Public.Mdl_EncryptStr(CMB_Sath.SelectedIndex + 1, MdlsLock.Encript_Level & UserGuID)
        Dim Add_Param As New RALVELIN_ParametrCollection

        Add_Param.Add("@STID", SqlDbType.Int, TableCode, False, 0)
        xCls_Object.Code_User.Set_Param(Add_Param, txtCode.Value, False)
        xCls_Object.Name_User.Set_Param(Add_Param, Name_User.Value, False)
        xCls_Object.Code_G_Vahed.Set_Param(Add_Param, Code_G_Vahed.Value, False)
        xCls_Object.Internal.Set_Param(Add_Param, Internal_User.Value, False)

        xCls_Object.Email_User.Set_Param(Add_Param, Email_User.Value, False)
        xCls_Object.Mobile_User.Set_Param(Add_Param, Mobile_User.Value, False)
        xCls_Object.Pic_User.Set_Param(Add_Param, Z_Pic1.Z_Save_Byte, True)
        If Me.CHB_Sandogh.Checked Then
            xCls_Object.Code_F_Sandogh.Set_Param(Add_Param, Me.Z_Code_F_Sandogh.Value, False)
        Else
            ' When the cash box option is unchecked, Nothing is passed with the last flag True
            ' instead of the code.
            xCls_Object.Code_F_Sandogh.Set_Param(Add_Param, Nothing, True)
        End If

        If txtPass1.Enabled Then
            xCls_Object.Pass.Set_Param(Add_Param, NewGID, False)
            xCls_Object.ID_S.Set_Param(Add_Param, txtPass1.Text, False)
            ' The new GUID goes into Pass, and SQL Server stores HASHBYTES SHA1 of Pass plus the
            ' typed password in ID_S.
            xSQL = xSQL.Replace("@ID_S", "HASHBYTES('SHA1',@Pass+@ID_S)")
        Else

            ' Replacing the parameters with the column names makes the statement write back the
            ' existing Pass and ID_S unchanged.
            xSQL = xSQL.Replace("@Pass", "Pass")
            xSQL = xSQL.Replace("@ID_S", "ID_S")

        End If

        xCls_Object.En_C1.Set_Param(Add_Param, En_C1, False)
        xCls_Object.En_C2.Set_Param(Add_Param, En_C2, False)
        xCls_Object.En_C3.Set_Param(Add_Param, En_C3, False)
        xCls_Object.En_C4.Set_Param(Add_Param, En_C4, False)
        xCls_Object.En_C5.Set_Param(Add_Param, En_C5, False)


        xCls_Object.PLW.Set_Param(Add_Param, PLW, False)
        xCls_Object.LVU.Set_Param(Add_Param, LVU, False)
        ' Status is always saved as 1.
        xCls_Object.Status.Set_Param(Add_Param, 1, False)

        ' Z_User_Combo1 adds its own parameters, under the name @Code_User_Save.
        Z_User_Combo1.S_Data(Add_Param, "@Code_User_Save", False)

        If E_Data.ExecuteNonquery(Me, xSQL, CommandType.Text, Add_Param.Params, True, 0) = True Then
            E_Public.User_Log(RALVELIN.Public.User.ZS_User_Log.Update, txtCode.Value, Me.Text)
            ' If the edited user is the one logged in, Mdl_UserCheck runs again with the typed
            ' password.
            If MdlsPoblic.E_User.z_User.Code_User = TableCode Then
                MdlUser.Mdl_UserCheck(Me, TableCode, txtPass1.Text, False)
            End If
            Return True
        Else
            Return False
        End If
    End Function
#End Region

End Class
