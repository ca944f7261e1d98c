' Drives a meeting-entry window whose controls mirror the fields of a Cls_C_Meeting object. The
' constructor sets defaults and takes an optional record code, user and start time. Load fills the
' user combo and then, for a nonzero record code, copies stored values into the controls through
' L_Data. Save validates the input, builds a parameter set from the controls in S_Data, executes
' the SQL the object supplies, and on success hands the result to the SMS routine.
Imports RALVELIN.EMVC
Imports RALVELIN.Data.Databank

Public Class frm_C_Meeting

    Private TableCode As Long
    ''' <summary>
    ''' Shared by L_Data, which reads stored values from it, and S_Data, which uses its field
    ''' members to add the parameters.
    ''' </summary>
    Dim xCls_Object As New Z_MVC.Cls_C_Meeting

    Public Sub New(Optional ByVal TableCode As Long = 0, _
                   Optional ByVal _Code_User As Long = 0, _
                   Optional ByVal Date_Start As Date = #12:00:00 AM#)
        Me.TableCode = TableCode

        InitializeComponent()
        Me.Text = xCls_Object.Z_Caption
        Date_C_Meeting.Reset()

        Noe_Makan.SelectedIndex = 0
        Fori_C_Meeting.SelectedIndex = 0


        ' The first time starts at midnight and the second at one hour after now, unless a start
        ' time is passed below.
        Z_Time1.Reset(#12:00:00 AM#)
        Z_Time2.Reset(Now.AddHours(1))

        If _Code_User > 0 Then
            Code_User_Meeting.Value = _Code_User
        End If

        ' The midnight default means no start was given; a real start sets the date and a one-hour
        ' span, e.g. 14:00 gives 14:00 to 15:00.
        If Date_Start <> #12:00:00 AM# Then
            Date_C_Meeting.Value = E_Date.Mdl_Date_Load(Date_Start)
            Z_Time1.L_Data(Date_Start)
            Z_Time2.L_Data(Date_Start.AddHours(1))
        End If


    End Sub

#Region "Closed_Form"
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

#End Region

   
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Z_User_Combo1.z_Load()
        ' A zero record code means a new entry, so nothing is loaded.
        If TableCode > 0 Then
            L_Data()
        End If

    End Sub

    Private Sub cmdProfile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProfile.Click
        If Not Code_Contacts.Check_Validate Then Exit Sub
        Contact_Profile(Me, Code_Contacts.Value, False)
    End Sub

    Private Sub cmdProfile_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProfile.MouseEnter
        ' Grows the button by one pixel on each side on hover; MouseLeave undoes exactly this, so
        ' the two handlers must stay in step.
        sender.Left -= 1
        sender.Top -= 1
        sender.Width += 2
        sender.Height += 2
    End Sub

    Private Sub cmdProfile_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProfile.MouseLeave
        sender.Left += 1
        sender.Top += 1
        sender.Width -= 2
        sender.Height -= 2
    End Sub

    ''' <summary>
    ''' These KeyLost handlers chain focus: first time, second time, contact, then user.
    ''' </summary>
    Private Sub Z_Time1_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Time1.Z_KeyLost
        Z_Time2.Focus()
    End Sub

    Private Sub Z_Time2_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Time2.Z_KeyLost
        Code_Contacts.Focus()
    End Sub

    Private Sub Code_Contacts_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Code_Contacts.Z_KeyLost
        Code_User_Meeting.Focus()
    End Sub

    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Not Code_Contacts.Check_Validate Then Exit Sub
        If Not Code_SL_Meeting.Check_Validate Then Exit Sub
        ' Only a failed campaign check switches to TP_1, and only when the campaign box is ticked.
        If CHB_Camp.Checked Then
            If Not Code_Campaign.Check_Validate Then
                TabControl1.SelectedTab = TP_1
                Exit Sub
            End If
        End If

        ' Setting DialogResult only after a successful save lets a modal caller tell a saved
        ' meeting apart from a cancelled one.
        If S_Data() Then
            Me.DialogResult = DialogResult.Yes
        End If


    End Sub

    Sub L_Data()
        ' If selection fails the controls keep the defaults set in the constructor.
        If Not E_Data_Select(Me, xCls_Object, TableCode) Then Exit Sub

        Try
            With xCls_Object
                '_____________________________________

                CmdSave.Visible = Z_User_Combo1.L_Data(.Code_Shobe.Value, .Level_U.Value)
                Date_C_Meeting.Value = .Date_C_Meeting.Value
                Z_Time1.L_Data(.Time_1.Value)
                Z_Time2.L_Data(.Time_2.Value)
                Code_User_Meeting.Value = .Code_User_Meeting.Value
                Code_Contacts.Value = .Code_Contacts.Value
                Matn_C_Meeting.Value = .Matn_C_Meeting.Value
                Code_SL_Meeting.Value = .Code_SL_Meeting.Value
                Noe_Makan.Value = .Noe_Makan.Value
                ADD_C_Meeting.Value = .ADD_C_Meeting.Value
                Fori_C_Meeting.Value = .Fori_C_Meeting.Value

                Code_Campaign.Value = .Code_Campaign.Value_NotNull
                ' Ticks the campaign box only for a positive code; a zero code leaves it as it
                ' was.
                If Code_Campaign.Value > 0 Then
                    CHB_Camp.Checked = True
                End If

                '_____________________________________
            End With
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, , "L_Data_" & Me.Text)
        End Try
    End Sub

    Private Function S_Data() As Boolean
        Dim SQL As String
        ' The same TableCode goes to the SQL builder and to @STID, so both see zero for a new
        ' meeting.
        SQL = xCls_Object.Data_Save_SQL(TableCode, Nothing)

        Dim P As New RALVELIN_ParametrCollection
        With xCls_Object
            P.Add("@STID", SqlDbType.Int, TableCode, False, 0)
            '__________________________

            .Date_C_Meeting.Set_Param(P, Date_C_Meeting.Value, False)

            ' Each time is combined with the chosen meeting date, so both stored times fall on
            ' that day.
            .Time_1.Set_Param(P, Z_Time1.S_Data(Date_C_Meeting.Value), False)
            .Time_2.Set_Param(P, Z_Time2.S_Data(Date_C_Meeting.Value), False)

            .Code_User_Meeting.Set_Param(P, Code_User_Meeting.Value, False)

            .Code_Contacts.Set_Param(P, Code_Contacts.Value, False)
            .Matn_C_Meeting.Set_Param(P, Matn_C_Meeting.Value, False)
            .Code_SL_Meeting.Set_Param(P, Code_SL_Meeting.Value, False)

            ' An unticked box sends Nothing for the campaign, and this is the only call that
            ' passes True as its last argument.
            .Code_Campaign.Set_Param(P, If(CHB_Camp.Checked, Code_Campaign.Value, Nothing), True)


            .Noe_Makan.Set_Param(P, Noe_Makan.Value, False)
            .ADD_C_Meeting.Set_Param(P, ADD_C_Meeting.Value, False)
            .Fori_C_Meeting.Set_Param(P, Fori_C_Meeting.Value, False)
            '......................................
            .BGM.Set_Param(P, 1, False)
            .Status.Set_Param(P, 1, False)
           
            '__________________________
        End With
        ' The user combo adds its own @Code_User parameter after the meeting fields.
        Z_User_Combo1.S_Data(P, "@Code_User", False)
        Dim ID As Long
        If E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, P.Params, True, ID) Then
            ' A new meeting sends its message per the smart-SMS rule of meetings.
            Mdls_SMS.MDL_SMS_Send_Save(Me, TableCode, xCls_Object.Z_Type, ID, Nothing, True)
            Return True
        Else
            Return False
        End If

    End Function

  
    Private Sub Noe_Makan_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Noe_Makan.SelectedIndexChanged
        ' Index 0 clears and locks the address box, index 1 fills it from the current contact's
        ' stored address and locks it, and index 2 unlocks it for free typing.
        Select Case Noe_Makan.SelectedIndex
            Case 0      ' در محل شرکت ما
                ADD_C_Meeting.Enabled = False
                ADD_C_Meeting.Clear()
            Case 1      ' در محل مخاطب
                ADD_C_Meeting.Enabled = False
                ADD_C_Meeting.Value = New Cls_Contacts().Find_ADD(Me, Code_Contacts.Value)

            Case 2      ' در مکان دیگر
                ADD_C_Meeting.Enabled = True
        End Select
    End Sub
End Class
