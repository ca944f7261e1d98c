' Lists two sets of records for a date range in two grids and, after the user confirms, runs a
' fixed chain of stored procedures and updates that post them and mark the rows as done. Load and
' the refresh button both fill the grids from the two date filters. Save reads the same filters,
' so posting uses the range currently entered, which may differ from what the grids show if the
' dates changed without a refresh.
Imports System.Data
Imports System.Data.SqlClient
Imports RALVELIN.Data
Imports RALVELIN.Error
Public Class frm_ACC_Sanad
    Private TableCode As Long
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' The date filters are reset only after InitializeComponent, because the controls exist only
    ''' from that point.
    ''' </summary>
    Public Sub New(Optional ByVal TableCode As Long = 0)
        MyBase.New()
        Me.TableCode = TableCode
        InitializeComponent()
        Z_Date_Filter1.Reset()
        Z_Date_Filter2.Reset()
    End Sub
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call RENMENO_F()
        Call RENMENO_N()
    End Sub
    Private Sub txtFame_Z_Keylost(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        CmdSave.Focus()
    End Sub

    ''' <summary>
    ''' DialogResult becomes Yes only when the user answers Yes and every step of S_Data succeeds,
    ''' so a caller can tell that posting happened.
    ''' </summary>
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If E_Error.MDL_MsgBox("با این عملیات اطلاعات قابل اصلاح نخواهند بود " & vbNewLine & "آیا مایل به ادامه هستید؟", RALVELIN_Error.Noe_Msgbox.No_icon_quetion, "", RALVELIN_Error.Noe_Button.Button1) = MsgBoxResult.Yes Then
            If S_Data() = True Then
                E_Error.MDL_MsgBox("ارسال با موفقیت انجام شد", RALVELIN_Error.Noe_Msgbox.OK_only_iinformation, Me.Text, RALVELIN_Error.Noe_Button.Button1)
                Me.DialogResult = DialogResult.Yes
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs nine commands in order with one shared parameter set and one table. It returns False at
    ''' the first failing command; commands that already ran are not undone by this method.
    ''' </summary>
    Private Function S_Data() As Boolean
        Dim Log As String
        Dim p As New Databank.RALVELIN_ParametrCollection
        p.Add("@Name_Dore", SqlDbType.Char, MdlsDate.MeDate, False, 0)
        p.Add("@Date_1", SqlDbType.Char, Z_Date_Filter1.Text, False, 0)
        p.Add("@Date_2", SqlDbType.Char, Z_Date_Filter2.Text, False, 0)
        Dim Tbl As New DataTable
        If Not E_Data.Open_Data(Me, Tbl, "PR_ACC_Sarfasl", p.Params, True) Then Return False
        If Not E_Data.Open_Data(Me, Tbl, "PR_ACC_Faktor @Name_Dore,@Date_1,@Date_2", p.Params, True) Then Return False
        ' Each procedure runs before the update that sets BGM to 10 for its rows, so it still sees
        ' them unmarked. In F_Naghd, rows with CH_IS 0 are marked after PR_ACC_Naghd, 1 after
        ' PR_ACC_Check, and 2 to 4 after PR_ACC_Variz. BGM < 10 skips rows that are already
        ' marked.
        If Not E_Data.Open_Data(Me, Tbl, "Update F_Faktor Set BGM = 10 Where Date_F_Faktor Between @Date_1 AND @Date_2 And BGM = 3", p.Params, True) Then Return False
        If Not E_Data.Open_Data(Me, Tbl, "PR_ACC_Naghd @Name_Dore,@Date_1,@Date_2", p.Params, True) Then Return False
        If Not E_Data.Open_Data(Me, Tbl, "Update F_Naghd Set BGM = 10 Where Date_F_Naghd Between @Date_1 AND @Date_2 AND BGM < 10 And CH_IS = 0", p.Params, True) Then Return False
        If Not E_Data.Open_Data(Me, Tbl, "PR_ACC_Check @Name_Dore,@Date_1,@Date_2", p.Params, True) Then Return False
        If Not E_Data.Open_Data(Me, Tbl, "Update F_Naghd Set BGM = 10 Where Date_F_Naghd Between @Date_1 AND @Date_2 AND BGM < 10 And CH_IS = 1", p.Params, True) Then Return False
        If Not E_Data.Open_Data(Me, Tbl, "PR_ACC_Variz @Name_Dore,@Date_1,@Date_2", p.Params, True) Then Return False
        If Not E_Data.Open_Data(Me, Tbl, "Update F_Naghd Set BGM = 10 Where Date_F_Naghd Between @Date_1 AND @Date_2 And BGM < 10 AND CH_IS in(2,3,4)", p.Params, True) Then Return False

        Return True
    End Function
    Private Sub RENMENO_F()
        Dim Temp_Table As New DataTable
        Dim Prm As New Databank.RALVELIN_ParametrCollection
        Prm.Add("@Date_1", SqlDbType.Char, Z_Date_Filter1.Text, False, 0)
        Prm.Add("@Date_2", SqlDbType.Char, Z_Date_Filter2.Text, False, 0)
        ' If the query fails, the grid keeps its previous contents.
        If Not E_Data.Open_Data(Me, Temp_Table, "PR_ACC_V_Faktor @Date_1,@Date_2 ", Prm.Params, True) Then Exit Sub
        MSH_Faktor.Initialize_DB(Temp_Table, True, "", "", "")
    End Sub
    Private Sub RENMENO_N()
        Dim Temp_Table As New DataTable
        Dim Prm As New Databank.RALVELIN_ParametrCollection
        Prm.Add("@Date_1", SqlDbType.Char, Z_Date_Filter1.Text, False, 0)
        Prm.Add("@Date_2", SqlDbType.Char, Z_Date_Filter2.Text, False, 0)
        If Not E_Data.Open_Data(Me, Temp_Table, "PR_ACC_V_Naghd @Date_1,@Date_2", Prm.Params, True) Then Exit Sub
        MSH_Naghd.Initialize_DB(Temp_Table, True, "", "", "")

    End Sub
    ''' <summary>
    ''' Reloads both grids with the dates now in the filters.
    ''' </summary>
    Private Sub cmd_refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_refresh.Click
        RENMENO_F()
        RENMENO_N()
    End Sub
End Class
