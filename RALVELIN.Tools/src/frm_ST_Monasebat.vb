' A dialog for creating or editing one Monasebat record, where _TableCode is 0 for a new record or
' the ID of an existing row. The constructor fills the date box using the year "0000". On Load,
' the two lists get their first entries, and a positive code then reads the stored row into cls
' and copies it into the controls. Save first validates the name. It then queries for a duplicate
' using the ID and the month/day part of the date. Only if none is found does it write the record
' and return DialogResult.Yes.
Imports RALVELIN.Data.Databank
Imports RALVELIN.Data
Public Class frm_ST_Monasebat
    Public Sub New(ByVal Medate As String, Optional ByVal TableCode As Long = 0, Optional ByVal Date_Optional As String = Nothing)
        _TableCode = TableCode
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        If (Date_Optional = Nothing) Then
            ' Keeps Medate from its fifth character on, so "1402/05/17" becomes "0000/05/17" and
            ' only the month and day carry over.
            Date_Optional = "0000" & Mid(Medate, 5)
        End If
        Date_S_Monasebat.Text = Date_Optional
        Me.BackColor = E_Public.Form_Back_Color
        Me.Icon = My.Resources.Sytetia
        Me.CmdSave.BackColor = E_Public.CMD_Back_Color
        Me.CmdExit.BackColor = E_Public.CMD_Back_Color
        ' cls is a field initializer, so it is built before this constructor body runs and
        ' Z_Caption is already available.
        Me.Text = cls.Z_Caption
    End Sub
    Dim _TableCode As Long
    Dim cls As New EMVC.Subs.CLs_S_Monasebat
    Private Sub frm_ST_Monasebat_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Defaults are set before L_data, so a loaded record overwrites them.
        Noe_S_Monasebat.SelectedIndex = 0
        Noe_Tatil.SelectedIndex = 0
        If _TableCode > 0 Then
            L_data()
        End If
    End Sub
    Public Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        If Name_S_Monasebat.Check_Validate(Nothing) = False Then Exit Sub

        Dim Parametrs As New RALVELIN_ParametrCollection
        cls.ID_S_Monasebat.Set_Param(Parametrs, _TableCode, False)
        ' Compared as it is saved: month and day only.
        cls.Date_S_Monasebat.Set_Param(Parametrs, Strings.Right(Date_S_Monasebat.Value, 5), False)

        Dim My_Code_Tekrari As String = CStr(E_Data.Find_Data(Me, cls.Get_Tekrar(), Parametrs.Params))
        ' Any non-Nothing result counts as a duplicate. The message shows the returned number and
        ' nothing is saved.
        If Not My_Code_Tekrari = Nothing Then
            E_Error.MDL_MsgBox("این مناسبت قبلا ثبت شده است." & vbCrLf & "شماره : " & My_Code_Tekrari, 0, "", 0)
            Exit Sub
        End If
        If S_Data() = True Then
            Me.DialogResult = DialogResult.Yes
        End If
    End Sub
    Public Sub L_data()
        ' Returns silently when the query fails or finds no row, leaving the defaults in place.
        If Not E_Data_Select(Me, cls, _TableCode, Nothing) Then Exit Sub
        Try

            Noe_S_Monasebat.Value = cls.Noe_S_Monasebat.Value
            Name_S_Monasebat.Value = cls.Name_S_Monasebat.Value
            ' Saving keeps only the month and day ("05/17"), read back under the year "0000".
            Date_S_Monasebat.Value = CStr("0000/" & cls.Date_S_Monasebat.Value)
            Noe_Tatil.Value = cls.Noe_Tatil.Value
            Matn_S_Monasebat.Value = cls.Matn_S_Monasebat.Value
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "دریافت مشخصات مناسبت" & Me.Text, Nothing)
        End Try
    End Sub
    Private Function S_Data() As Boolean
        Dim Commnad_SQL As String = cls.Data_Save_SQL(_TableCode, Nothing, False)
        Dim Parameters As New RALVELIN_ParametrCollection
        Parameters.Add("ID_S_Monasebat", SqlDbType.Int, _TableCode, False, 0)
        cls.Noe_S_Monasebat.Set_Param(Parameters, Noe_S_Monasebat.Value, False)
        cls.Name_S_Monasebat.Set_Param(Parameters, Name_S_Monasebat.Value, False)
        ' This is the same five-character slice the duplicate check uses, so the stored value
        ' matches what was compared: "0000/05/17" gives "05/17".
        cls.Date_S_Monasebat.Set_Param(Parameters, Strings.Right(Date_S_Monasebat.Value, 5), False)
        cls.Noe_Tatil.Set_Param(Parameters, Noe_Tatil.Value, False)
        cls.Matn_S_Monasebat.Set_Param(Parameters, Matn_S_Monasebat.Value, False)
        ' Every save writes Status as 1 and records the current user's code.
        cls.Status.Set_Param(Parameters, 1, False)
        cls.Code_User.Set_Param(Parameters, RALVELIN_User.z_User.Code_User, False)
        Return E_ExecuteNonquery(Me, Commnad_SQL, Parameters)
    End Function
    Public Function E_Data_Select(ByVal MeForm As Form, ByRef xCls_Object As EMVC.Subs.MVC_Classes, ByVal Code_Data As Long, Optional ByVal SQL_Extra As String = Nothing) As Boolean
        Dim Dt As New DataTable
        ' The row of this occasion (Select_SQL itself has no WHERE).
        Dim Select_SQL As String = xCls_Object.Select_SQL() & " WHERE " & xCls_Object.Z_Name_PK & " = @ID_S_Monasebat" & SQL_Extra
        Dim Parameters As New RALVELIN_ParametrCollection
        Parameters.Add("ID_S_Monasebat", SqlDbType.Int, Code_Data, False, 0)
        If Not E_Data.Open_Data(MeForm, Dt, Select_SQL, Parameters.Params, True) Then
            Return False
        ElseIf Dt.Rows.Count = 0 Then
            Return False
        Else
            ' Fills the fields of cls, which L_data then copies into the controls.
            xCls_Object.Load_From_DB(Dt)
            Return True
        End If
    End Function
    Public Function E_ExecuteNonquery(ByVal MeForm As Form, ByVal _CommnadSQL As String, ByVal xPa As RALVELIN_ParametrCollection) As Boolean
        Dim Rows_Affected As Long = 0
        ' The affected-row count is received but not returned. Callers get only the success flag.
        Return E_Data.ExecuteNonquery(MeForm, _CommnadSQL, CommandType.Text, xPa.Params, True, Rows_Affected)
    End Function
End Class
