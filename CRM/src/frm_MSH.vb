#Region "Imports"
Imports RALVELIN.Data.Databank
Imports RALVELIN.EMVC
Imports RALVELIN.Public
Imports RALVELIN.Tools
Imports RALVELIN.Error
Imports CRM.Z_MVC
Imports CRM.Z_MVC.MVC_Classes
Imports System.ComponentModel
#End Region
Public Class frm_MSH : Inherits RALVELIN.Tools.Form
#Region "Main"
    Private MainName As String
    Private MainTableName As String
    Private MainCodeName As String
    Private Noe_Table As MVC_Classes.Table_Type
    Private SQL_Filter As String
    Private MSH_Code As Long
    Private IS_First_Load As Boolean = True
    Private xCls_Object As EMVC
    Private Main_IS_Select As Boolean
    Private xCode_Data As Long
    ''' <summary>
    ''' When Main_IS_Select is True, the constructor does not return until the dialog closes. A
    ''' picked row's code is written back through the ByRef MSH_Code only when the dialog ends with
    ''' OK. Otherwise the form becomes a child control of MdiMainForm and the constructor returns at
    ''' once.
    ''' </summary>
    Public Sub New(ByVal Noe_Table As MVC_Classes.Table_Type, ByVal Main_IS_Select As Boolean, ByVal SQL_Filter As String, Optional ByVal Noe_Code As Long = 0,
                               Optional ByRef MSH_Code As Long = 0, Optional ByVal xCode_Data As Long = 0)
        ' This call is required by the Windows Form Designer.
        Me.Main_IS_Select = Main_IS_Select
        Me.xCode_Data = xCode_Data
        InitializeComponent()

        Me.Noe_Table = Noe_Table
        Me.MSH.xCon = E_Data.Con
        Me.MSH.TOPCOUNT_List.Visible = True
        Me.MSH.Order_Sel.Visible = True
        Me.cmdSelect.Visible = Main_IS_Select
        Me.cmdPrint.Visible = False

        Me.SQL_Filter = SQL_Filter
        Select Case Noe_Table
            Case MVC_Classes.Table_Type.C_Contacts : CmdBGN.Visible = True ' the designer hides the archive button
        End Select

        ' Starts on archive filter index 1. Only index 2 switches CmdBGN to reactivation.
        MSH.BGN.SelectedIndex = 1

        Me.ShowInTaskbar = True
        ' A non-zero record code pre-fills the search box before the first load.
        If xCode_Data <> 0 Then MSH.txt_Find.Text = xCode_Data
        Me.RENMENO()

        If Main_IS_Select Then
            If ShowDialog() = DialogResult.OK Then
                ' Me.MSH_Code is set by cmdSelect_Click just before it sets DialogResult to OK.
                MSH_Code = Me.MSH_Code
            End If
        Else
            ' A form with TopLevel False can be added to another control's Controls collection.
            TopLevel = False
            MdiMainForm.Controls.Add(Me)
            Me.BringToFront()
            ' Centres the child inside the MDI form. For example, a height of 800 with a form of
            ' 602 gives Top 99.
            Me.Top = (MdiMainForm.Height - Me.Height) / 2
            Me.Left = (MdiMainForm.Width - Me.Width) / 2
            show()
        End If


    End Sub

    Private Sub frm_MSH_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Minimum width is 650 when the select button is shown and 550 otherwise.
        If cmdSelect.Visible And Me.Width < 650 Then
            Me.Width = 650
        ElseIf cmdSelect.Visible = False And ME.Width < 550 Then
            Me.Width = 550
        End If
    End Sub
    Private Sub MSH_Active_Find_Changhe(ByVal SelectedIndex As Integer) Handles MSH.Active_Find_Changhe
    End Sub
    Private Sub MSH_RENMENO() Handles MSH.RENMENO
        RENMENO()
    End Sub
    Private Sub MSH_BGN_SelectedIndexChanged(ByVal sender As Object,
                                             ByVal BGN As Integer) Handles MSH.BGN_SelectedIndexChanged
        RENMENO()
        ' Archive filter value 2 lists archived records, so the button switches to reactivation.
        If BGN = 2 Then
            CmdBGN.Text = "فعال سازی"
        Else
            CmdBGN.Text = "بایگانی"
        End If
    End Sub
    Private Sub MSH_ORDER_SelectedIndexChanged(ByVal sender As Object,
                                             ByVal ORDER As Integer) Handles MSH.ORDER_SelectedIndexChanged
        RENMENO()
    End Sub
    Private Sub CmdBGN_Click(sender As Object, e As EventArgs) Handles CmdBGN.Click
        Dim BGN_NAME As String = "بایگانی"
        Dim BGN As Integer = 2
        ' The mode comes from the button caption. This caption must match, character for
        ' character, the text set in MSH_BGN_SelectedIndexChanged.
        If CmdBGN.Text = "فعال سازی" Then
            BGN_NAME = "فعال سازی"
            BGN = 1
        End If

        If BGN = 2 Then
            Dim xFrmBGN As New frm_BGN(MainTableName, MainCodeName, Val(MSH.CurrentDataRow(0)), MSH.CurrentDataRow(1))
            If xFrmBGN.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.RENMENO()
            End If
        Else
            Dim xFrmBGN As New frm_Active(MainTableName, MainCodeName, Val(MSH.CurrentDataRow(0)), MSH.CurrentDataRow(1))
            If xFrmBGN.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.RENMENO()
            End If
        End If
    End Sub
    Private Sub MSH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSH.DoubleClick
        ' In pick mode a double-click selects, and otherwise it edits.
        If cmdSelect.Visible Then
            cmdSelect_Click(cmdSelect, Nothing)
        Else
            CmdEdit_Click(CmdEdit, Nothing)
        End If

    End Sub
    Private Sub DGW_KeyDown(ByVal sender As Object,
                    ByVal e As System.Windows.Forms.KeyEventArgs) Handles MSH.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Ctrl+Enter always tries to select. cmdSelect_Click returns at once when the select
            ' button is hidden.
            If e.Control Then
                cmdSelect_Click(cmdSelect, Nothing)
            Else
                If cmdSelect.Visible Then
                    cmdSelect_Click(cmdSelect, Nothing)
                Else
                    CmdEdit_Click(CmdEdit, Nothing)
                End If
            End If
        End If
    End Sub
    Public Sub cmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        If cmdSelect.Visible = False Then Exit Sub
        ' All three guards must pass before a code is returned. An empty grid or a row with no
        ' first value leaves the dialog open.
        If MSH.RowCount < 1 Then Exit Sub
        If MSH.CurrentValue(0) Is Nothing Then Exit Sub

        MSH_Code = MSH.CurrentValue(0)
        ' Setting DialogResult closes the modal dialog and hands control back to the constructor.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub TMI_New_Click(sender As Object, e As EventArgs) Handles TMI_Print.Click, TMI_New.Click, TMI_Kartex.Click, TMI_Delet.Click, TMI_Edit.Click
        ' One handler serves several menu items, so it dispatches on the sender's name.
        Select Case sender.name
            Case TMI_Delet.Name
                Me.cmdDelete_Click(cmdDelete, e)
            Case TMI_Edit.Name
                CmdEdit_Click(CmdEdit, e)
            Case TMI_New.Name
                CmdNew_Click(CmdEdit, e)
            Case TMI_Print.Name
                Me.cmdPrint_Click(CmdEdit, e)
            Case TMI_Kartex.Name
                Me.cmdKartex_Click(cmdKartex, e)

        End Select
    End Sub

    Public Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If MSH.RowCount < 1 Then Exit Sub
        If MSH.CurrentValue(0) > 0 Then
            ' The general delete permission and the per-record level check both run before any
            ' data is loaded or confirmation is asked.
            If E_User.Mdl_User_Delete() = False Then Exit Sub
            If MdlUser.Mdl_User_Level(Me, MainTableName, MainCodeName, Val(MSH.CurrentDataRow(0))) = False Then Exit Sub
            Select Case Noe_Table
                Case CRM.Z_MVC.MVC_Classes.Table_Type.F_Faktor
                    Dim xObj140 As New CRM.Z_MVC.Cls_F_Faktor
                    If MDL_MVC.E_Data_Select(Me, xObj140, Val(MSH.CurrentDataRow(0))) = False Then Exit Sub
                    ' A status above 9 marks a record sent to accounting, and such a record cannot
                    ' be deleted. The same rule applies to receipts and payments below.
                    If xObj140.BGM.Value > 9 Then
                        E_Error.MDL_MsgBox("این فاکتور به حسابداری ارسال شده و قابل حذف نمی باشد")
                        Exit Sub
                    End If
                    If E_Data.MsgBox_Delete(Me, MainTableName, MainCodeName, Val(MSH.CurrentDataRow(0))) = False Then Exit Sub
#If NAMES_HIDDEN Then
                Case CRM.Z_MVC.MVC_Classes.Table_Type.F_Naghd_Daryaft
                    Dim xObj150 As New CRM.Z_MVC.Cls_F_Naghd
                    If MDL_MVC.E_Data_Select(Me, xObj150, Val(MSH.CurrentDataRow(0))) = False Then Exit Sub
                    If xObj150.BGM.Value > 9 Then
                        E_Error.MDL_MsgBox("این رسید به حسابداری ارسال شده و قابل حذف نمی باشد")
                        Exit Sub
                    End If
                    If E_Data.MsgBox_Delete(Me, MainTableName, MainCodeName, Val(MSH.CurrentDataRow(0))) = False Then Exit Sub


#End If
                Case CRM.Z_MVC.MVC_Classes.Table_Type.F_Naghd_Pardakht
                    Dim xObj151 As New CRM.Z_MVC.Cls_F_N_Pardakht
                    If MDL_MVC.E_Data_Select(Me, xObj151, Val(MSH.CurrentDataRow(0))) = False Then Exit Sub
                    If xObj151.BGM.Value > 9 Then
                        E_Error.MDL_MsgBox("این رسید به حسابداری ارسال شده و قابل حذف نمی باشد")
                        Exit Sub
                    End If
                    If E_Data.MsgBox_Delete(Me, MainTableName, MainCodeName, Val(MSH.CurrentDataRow(0))) = False Then Exit Sub

                Case Else
                    If E_Data.MsgBox_Delete(Me, MainTableName, MainCodeName, Val(MSH.CurrentDataRow(0))) Then
                        Select Case Noe_Table
                            ' For sent and received letters, attachment rows with the same table
                            ' name and record code are removed after the record is deleted.
                            Case CRM.Z_MVC.MVC_Classes.Table_Type.C_Andicator_Send, CRM.Z_MVC.MVC_Classes.Table_Type.C_Andicator_Recive
                                E_Data.Sql_Command(Me, "Delete from E_Atachment.dbo.E_Atach Where ID_Soft = 50 AND Table_Name = '" & MainTableName & "' AND ID_Data=" & Val(MSH.CurrentDataRow(0)))

                        End Select
                    Else
                        Exit Sub
                    End If

            End Select


            E_Public.User_Log(RALVELIN.Public.User.ZS_User_Log.Delete, Val(MSH.CurrentDataRow(0)), Me.Text)
            RENMENO()
        End If


    End Sub

    Private Sub CMS_Opening(sender As Object, e As CancelEventArgs) Handles CMS.Opening
        ' Items are only ever disabled here and never re-enabled. A menu item stays off after its
        ' button has been hidden or disabled once.
        If Me.CmdEdit.Enabled = False Or Me.CmdEdit.Visible = False Then Me.TMI_Edit.Enabled = False
        If Me.CmdNew.Enabled = False Or Me.CmdNew.Visible = False Then Me.TMI_New.Enabled = False
        If Me.cmdDelete.Enabled = False Or Me.cmdDelete.Visible = False Then Me.TMI_Delet.Enabled = False
        If Me.cmdPrint.Enabled = False Or Me.cmdPrint.Visible = False Then Me.TMI_Print.Enabled = False
    End Sub

    Public Sub CmdNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        If E_User.Mdl_User_New() = False Then Exit Sub
        Call SMN()
    End Sub
    Public Sub CmdEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        If MSH.RowCount < 1 Then Exit Sub
        If MSH.CurrentValue(0) > 0 Then
            If E_User.Mdl_User_Edit() = False Then Exit Sub
            ' The wait indicator covers the time it takes to open the editor.
            E_Public.Mdl_Wait(Me)
            SMN(MSH.CurrentDataRow(0))
            E_Public.Mdl_Wait_Remove(Me)
        End If
    End Sub
    Public Sub SMN(Optional ByVal Edit_Code As Long = 0)
        Dim xLate As String = Nothing
        Dim xfrm As Object = Nothing
        Select Case Noe_Table
            Case MVC_Classes.Table_Type.C_Contacts
                xfrm = New frm_C_Contacts(Edit_Code)
#If NAMES_HIDDEN Then
            Case MVC_Classes.Table_Type.C_Campaign
                xfrm = New frm_C_Campaign(Edit_Code)
            Case MVC_Classes.Table_Type.C_Emtiaz
                xfrm = New frm_C_Emtiaz(Edit_Code)
#End If
            Case MVC_Classes.Table_Type.UserS
                xfrm = New frm_S_User(Edit_Code, False)
            Case MVC_Classes.Table_Type.SMS_Panel
                xfrm = New RALVELIN.SMS.frm_SMS_Panel(Edit_Code)
            Case MVC_Classes.Table_Type.Visitor
                xfrm = New frm_S_Visitor(Edit_Code)
#If NAMES_HIDDEN Then
            Case MVC_Classes.Table_Type.Shobe
                xfrm = New frm_S_Shobe(Edit_Code)
#End If
            Case MVC_Classes.Table_Type.SMS_Setting_Send
                xfrm = New frm_S_SMS_Setting(Edit_Code)
            Case MVC_Classes.Table_Type.S_Monasebat
                xfrm = New frm_ST_Monasebat(MeDate, Edit_Code)
            Case MVC_Classes.Table_Type.C_Andicator_Send
                xfrm = New frm_C_Andicator_Send(Edit_Code, True)
            Case MVC_Classes.Table_Type.C_Andicator_Recive
                xfrm = New frm_AN_Recive(Edit_Code, True)
            Case MVC_Classes.Table_Type.C_Notes
                xfrm = New CRM.frm_C_Notes("", Edit_Code, True)
#If NAMES_HIDDEN Then
            Case MVC_Classes.Table_Type.C_Tags
                xfrm = New CRM.frm_C_Tags("", Edit_Code, True)
#End If
            Case MVC_Classes.Table_Type.C_Survey
                xfrm = New CRM.frm_C_Survey(Edit_Code)
            Case MVC_Classes.Table_Type.C_Tamas
                xfrm = New frm_C_Tamas(Edit_Code, MVC_Classes.Table_Type.C_Contacts)
            Case MVC_Classes.Table_Type.C_Meeting
                xfrm = New CRM.frm_C_Meeting(Edit_Code)
#If NAMES_HIDDEN Then
            Case MVC_Classes.Table_Type.F_Faktor
                xfrm = New frm_F_Faktor(Cls_F_Faktor.Enum_Faktor.Forosh, Edit_Code)
#End If
#If NAMES_HIDDEN Then
            Case MVC_Classes.Table_Type.F_Dore
                xfrm = New frm_F_Dore(Edit_Code)
            Case MVC_Classes.Table_Type.F_Naghd_Daryaft
                ' The form name is passed on to MDL_Form_Load only for the receipt and payment
                ' editors.
                xLate = "frm_F_Naghd_Daryaft"
                xfrm = New frm_F_Naghd_Daryaft(Edit_Code)
#End If
            Case MVC_Classes.Table_Type.F_Naghd_Pardakht
                xLate = "frm_F_Naghd_Pardakht"
                xfrm = New frm_F_Naghd_Pardakht(Edit_Code)
            Case MVC_Classes.Table_Type.F_Hazine
                xfrm = New frm_F_Hazine(Edit_Code)
            Case MVC_Classes.Table_Type.K_Khadamat
                xfrm = New frm_K_Khadamat(Edit_Code)
            Case MVC_Classes.Table_Type.K_Kala
                xfrm = New frm_K_Kala(Edit_Code)
            Case MVC_Classes.Table_Type.K_Nobat
                xfrm = New frm_K_Nobat(Edit_Code)

        End Select
        ' Table types without a case above leave xfrm as Nothing, and then nothing opens.
        If xfrm Is Nothing Then Exit Sub
        ' The editor is disposed and the grid reloaded only when the load call returns Yes.
        If MDL_Form_Load(Me, xfrm, False, True, xLate) = Windows.Forms.DialogResult.Yes Then
            xfrm.dispose()
            Me.RENMENO()
        End If

    End Sub
    Private Sub cmdKartex_Click(sender As Object, e As EventArgs) Handles cmdKartex.Click
        Dim Code As Long = MSH.CurrentValue(0)

        If sender.visible = False Then Exit Sub
        If MSH.RowCount < 1 Then Exit Sub
        If Code > 0 Then
            Select Case Noe_Table
                Case MVC_Classes.Table_Type.C_Contacts
                    Contact_Profile(Me, Code)
                Case CRM.Z_MVC.MVC_Classes.Table_Type.K_Nobat
                    ' For appointments, this button opens the service form for the selected code.
                    If subMain.MDL_Form_Load(Me, New frm_K_Khadamat(0, Code), True, True) = DialogResult.Yes Then
                        RENMENO()
                    End If
                Case MVC_Classes.Table_Type.F_Faktor
                    Dim xObj140 As New Cls_F_Faktor
                    ' The column is looked up by the class caption, so the grid header must match
                    ' BGM.Caption exactly.
                    Dim x As Integer = MSH.ColumnID(xObj140.BGM.Caption)
                    ' Status advances one step per click, 1 to 2 and 2 to 3. 3, 10 and 100 are
                    ' refused with a message, and any other value does nothing.
                    Select Case MSH.CurrentValue(x)
                        Case 1
                            If E_Error.MDL_MsgBox("وضعیت به 'ارسال به انبار' تغییر کند؟", RALVELIN_Error.Noe_Msgbox.Question, Me.Text) = vbYes Then
                                If xObj140.BGM_UP(Me, Code, 2) Then RENMENO()
                            End If
                        Case 2
                            If E_Error.MDL_MsgBox("وضعیت به 'خروج از انبار' تغییر کند؟", RALVELIN_Error.Noe_Msgbox.Question, Me.Text) = vbYes Then
                                If xObj140.BGM_UP(Me, Code, 3) Then RENMENO()
                            End If
                        Case 3, 10, 100
                            E_Error.MDL_MsgBox("این وضعیت قابل تغییر نیست")
                    End Select

            End Select


        End If

    End Sub
    ''' <summary>
    ''' Reloads the grid and rebuilds the form from the class object filled by RENMENO_Classes.
    ''' MainCodeName and the button visibility stay unset until the first successful reload, which
    ''' the constructor performs; MainTableName is set first, as Filter_SQL's archive choice names it.
    ''' The sent messages' BGN is their delivery state (RALVELIN.SMS), not an archive mark: they skip the choice.
    ''' </summary>
    Public Sub RENMENO()
        Dim X_Pag As Integer
        If MSH.Rows.Length > 0 Then X_Pag = MSH.CurrentRowIndex
        Dim IS_Attach As Boolean = True
        Dim IS_Bank As Boolean = False
        Try
            ' Ordering is set to index 1 on the first load only.
            If IS_First_Load Then MSH.Order_Sel.SelectedIndex = 1
            MainTableName = Load_Class(Noe_Table).Z_Name_Table
            MDL_RENMENO.RENMENO_Classes(Me, MSH, Noe_Table, xCls_Object, xCode_Data, True, Nothing, Filter_SQL(False, False, If(Noe_Table = MVC_Classes.Table_Type.SMS_Send, "-1", Nothing)))

            MainCodeName = xCls_Object.Z_Name_PK
            Me.Text = xCls_Object.Z_Caption
            MainName = xCls_Object.Z_Name_Form

            CmdNew.Visible = xCls_Object.IS_Editable
            CmdEdit.Visible = xCls_Object.IS_Editable
            cmdDelete.Visible = xCls_Object.IS_Editable
            cmdSMS.Visible = xCls_Object.IS_SMS
            cmdEmail.Visible = xCls_Object.IS_EMail
            cmdPrint.Visible = xCls_Object.IS_Print
            cmdVOIP.Visible = xCls_Object.IS_VOIP

            IS_First_Load = False
            If MSH.RowCount > 0 Then
                ' The saved row is restored only when it lies after the first row and within the
                ' grid. With 10 rows, saved indexes 1 to 9 are restored, while 0 leaves
                ' the grid's own position.
                If X_Pag > 0 And X_Pag < MSH.RowCount Then
                    MSH.Grid.Row = X_Pag
                Else

                End If

                MSH.Focus()
                MSH.Grid.Select()

                Select Case Noe_Table
                    Case MVC_Classes.Table_Type.C_Contacts
                        cmdKartex.Visible = True
                    Case MVC_Classes.Table_Type.K_Nobat
                        cmdKartex.Visible = True
                        cmdKartex.Text = "فاکتور"
                    Case MVC_Classes.Table_Type.F_Faktor
                        Dim xObj140 As New Cls_F_Faktor
                        Dim Pos_BGM_Name As Integer = MSH.ColumnID(xObj140.BGM.Caption)
                        Dim Pos_BGM As Integer = MSH.ColumnID(xObj140.BGM_Type.Caption)
                        ' Rows are coloured by invoice status into the status type column: 1 red,
                        ' 2 yellow, 3 green, 10 light gray. Other values keep the default style.
                        MSH.Row_Style(Pos_BGM_Name, Janus.Windows.GridEX.ConditionOperator.Equal, 1, 0, Pos_BGM, Color.Red)
                        MSH.Row_Style(Pos_BGM_Name, Janus.Windows.GridEX.ConditionOperator.Equal, 2, 0, Pos_BGM, Color.Yellow)
                        MSH.Row_Style(Pos_BGM_Name, Janus.Windows.GridEX.ConditionOperator.Equal, 3, 0, Pos_BGM, Color.Green)

                        MSH.Row_Style(Pos_BGM_Name, Janus.Windows.GridEX.ConditionOperator.Equal, 10, 0, Pos_BGM, Color.LightGray)

                        ' The status column is hidden but not removed. cmdKartex_Click still finds
                        ' it by caption.
                        MSH.Columns(Pos_BGM_Name).Visible = False
                        cmdKartex.Visible = True
                        cmdKartex.Text = "وضعیت"
                End Select
                TMI_Kartex.Text = cmdKartex.Text

            End If

        Catch ex As Exception
            ' Load errors are shown and swallowed. The buttons keep whatever state they had before
            ' the failure.
            E_Error.Error_Box(ex, Me, True, "RENMENO_" & Me.Text)
        End Try

    End Sub
    Private Sub Timer_RENMENO_Tick(sender As Object, e As EventArgs) Handles Timer_RENMENO.Tick
        ' The timer is one-shot and disables itself first. It runs after Load, once RENMENO has set
        ' cmdKartex visibility.
        Timer_RENMENO.Enabled = False
        TMI_Kartex.Visible = cmdKartex.Visible
        ' Column auto-sizing is applied only for users with Sanad_View.
        If E_User.z_User.Sanad_View Then MSH.Grid.AutoSizeColumns()
    End Sub

    Private Function Filter_SQL(ByVal IS_Sub_Data As Boolean, ByVal IS_Shobe_Filter As Boolean, Optional ByVal BGN_Filter As String = Nothing) As String
        Dim Vahed_Filter As String = Nothing
        Dim User_Filter As String = Nothing
        Dim Shobe_Filter As String = Nothing

        If IS_Shobe_Filter Then Shobe_Filter = Filter_Shobe(MainTableName, IS_Shobe_Filter)
        If IS_Sub_Data Then User_Filter = Filter_User_Vahed(MainTableName)

        ' "-1" skips the archive filter. Nothing builds the BGN clause from the grid's current
        ' selection. Any other text is appended unchanged.
        Select Case BGN_Filter
            Case "-1"
                Return SQL_Filter & Shobe_Filter & Vahed_Filter & User_Filter
            Case Nothing
                BGN_Filter = " AND " & MainTableName & ".BGN "
                Return SQL_Filter & Shobe_Filter & Vahed_Filter & User_Filter & MSH.BGN_STR(BGN_Filter)
            Case Else
                Return SQL_Filter & Shobe_Filter & Vahed_Filter & User_Filter & BGN_Filter
        End Select
    End Function
    Public Sub cmdSMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSMS.Click
        Dim Contact_Code As Long = Val(MSH.CurrentDataRow(0))
        Dim Tel As String = Nothing

        Select Case Noe_Table
            Case MVC_Classes.Table_Type.C_Contacts, MVC_Classes.Table_Type.UserS
                ' Contacts and users take the number from the mobile column. Invoices take the
                ' phone column and switch the contact code to the invoice's contact.
                Tel = MSH.CurrentDataRow("همراه")

            Case MVC_Classes.Table_Type.F_Faktor
                Dim obj As New Cls_F_Faktor
                Contact_Code = MSH.CurrentDataRow(obj.Code_Contacts.Caption)
                Tel = MSH.CurrentDataRow("تلفن")
            ' Letters send no SMS from this form.
            Case MVC_Classes.Table_Type.C_Andicator_Send, MVC_Classes.Table_Type.C_Andicator_Recive
                Exit Sub
        End Select
        Mdls_SMS.MDL_SMS_Send_Save(Me, 0, Noe_Table, Contact_Code, Tel, False, True)
    End Sub
    Private Sub cmdEmail_Click(sender As Object, e As EventArgs) Handles cmdEmail.Click
        Dim Contact_Code As Long
        Dim Code_C_Email As String
        Dim Matn As String = Nothing
        Dim Sub_Matn As String = Nothing
        Select Case Noe_Table
            Case MVC_Classes.Table_Type.C_Contacts
                MdiMainForm.Z_Email1.Send_One(Me, Mdls_Andikator.Mdl_Find_Email(Me, Val(MSH.CurrentDataRow(0)), 0))
            Case MVC_Classes.Table_Type.UserS
                MdiMainForm.Z_Email1.Send_One(Me, Mdls_Andikator.Mdl_Find_Email(Me, 0, Val(MSH.CurrentDataRow(0))))
            Case MVC_Classes.Table_Type.C_Andicator_Send
                Dim xObj As New Cls_C_Andicator_Send
                If MDL_MVC.E_Data_Select(Me, xObj, Val(MSH.CurrentDataRow(0))) = False Then Exit Sub
                Contact_Code = xObj.Code_Contacts.Value
                Sub_Matn = xObj.KeyMatn_SC.Value
                Dim Ob_Cop As New Cls_C_Andicator_Copy
                Dim DT As New DataTable
                Dim Param As New RALVELIN_ParametrCollection
                Ob_Cop.Code_C_Andicator_Send.Set_Param(Param, Val(MSH.CurrentDataRow(0)))
                ' Only copy rows with a contact code above zero are read.
                If E_Data.Open_Data(Me, DT, "Select " & Ob_Cop.Code_Contacts.DB_Name & " From " & Ob_Cop.Z_Name_Table & _
                            " Where " & Ob_Cop.Code_Contacts.DB_Name & " > 0 AND " & Ob_Cop.Code_C_Andicator_Send.DB_Name_Param(, " = "), Param.Params) = False Then Exit Sub

                Code_C_Email = Mdls_Andikator.Mdl_Find_Email(Me, Contact_Code, 0)
                ' Copy recipients are added after the main contact. Each address is separated by
                ' ";" plus a line break.
                For i As Integer = 0 To DT.Rows.Count - 1
                    Code_C_Email &= ";" & vbCrLf & Mdls_Andikator.Mdl_Find_Email(Me, Val(DT.Rows(i)(0)), 0)
                Next
                Dim Atach() As RALVELIN.Tools.Z_Atach.File_Atach = Atach_Load_SQL(Me, Val(MSH.CurrentDataRow(0)), xObj.Z_Name_Table)
                MdiMainForm.Z_Email1.Send_One(Me, Code_C_Email, Sub_Matn, , Atach)
            Case MVC_Classes.Table_Type.C_Andicator_Recive
                Dim xObj As New Cls_C_Andicator_Recive
                If MDL_MVC.E_Data_Select(Me, xObj, Val(MSH.CurrentDataRow(0))) = False Then Exit Sub
                Contact_Code = xObj.Code_Contacts.Value
                Sub_Matn = xObj.KeyMatn_RC.Value
                Matn = xObj.Matn_RC.Value
                Dim Atach() As RALVELIN.Tools.Z_Atach.File_Atach = Atach_Load_SQL(Me, Val(MSH.CurrentDataRow(0)), xObj.Z_Name_Table)
                MdiMainForm.Z_Email1.Send_One(Me, Mdls_RCRM.Mdl_Find_Email(Me, Contact_Code, 0), Sub_Matn, Matn, Atach)

        End Select
    End Sub

    Public Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If MSH.Rows.Length = 0 Then Exit Sub
        Dim Code As Long = Val(MSH.CurrentDataRow(0))

        Dim DS As New DataSet
        Dim PAR_F As String = ""
        Dim PAR_C As String = ""
        Dim DB As New SqlClient.SqlDataAdapter
        Select Case Noe_Table
            Case MVC_Classes.Table_Type.C_Tamas
                ' Call records print through the call report from the list's own table (S_C_Tamas),
                ' filtered to this row's code. All other types use the generic form report.
                Mdls_Report.MDL_Report_S_Tamas(Me, True, " And Code_C_Tamas = " & Code, MainTableName, " >0 ", "C_Tamas")
            Case Else
                Mdls_Report.Report_ALL_Form(Me, Noe_Table, Code)
        End Select

    End Sub
    Private Sub cmd_Tamas_Click(sender As Object, e As EventArgs) Handles cmd_Tamas.Click
        If MSH.RowCount = 0 Then Exit Sub
        If MSH.CurrentDataRow Is Nothing Then Exit Sub
        If sender.Enabled = False Or sender.Visible = False Then Exit Sub
        ' The call is logged against this form's table type and the selected row's code.
        subMain.MDL_Form_Load(Me, New frm_C_Tamas(0, Noe_Table, Val(MSH.CurrentDataRow(0))), True)
    End Sub

    Private Sub TMI_Voip_Click(sender As Object, e As EventArgs) Handles TMI_Voip.Click
        cmdVOIP_Click(cmdVOIP, Nothing)
    End Sub
    Public Sub cmdVOIP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVOIP.Click
        Dim Code As Long = MSH.CurrentValue(0)
        If sender.visible = False Then Exit Sub
        If MSH.RowCount < 1 Then Exit Sub
        If Code > 0 Then
            Mdls_Voip.Voip_Call(Noe_Table, Code)

        End If
    End Sub

#End Region

#Region "add"
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized

        Timer_RENMENO.Enabled = True
        If MSH.RowCount <= 0 Then Exit Sub
        MSH.Grid.Focus()
        MSH.Grid.Select()

    End Sub
    Private Sub frm_MSH_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' In pick mode with an empty search box, focus goes to the search box so typing starts a
        ' search.
        If Me.Main_IS_Select And MSH.txt_Find.Text = "" Then
            MSH.Focus()
            MSH.txt_Find.Focus()
        ElseIf MSH.RowCount <= 0 Then
            Exit Sub
        Else
            MSH.Grid.Focus()
            MSH.Grid.Select()
        End If
    End Sub
    Private Sub MSH_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, MSH.Click
        Me.BringToFront()
    End Sub

    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' The form is hidden before it is disposed. The Esc key also reaches this handler because
        ' CmdExit is the CancelButton.
        Me.Visible = False
        Me.Dispose()
    End Sub
#End Region

End Class
