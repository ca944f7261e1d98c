' Holds shared state for the tool forms: theme colors, the public, error and user objects, and one
' data wrapper, E_Data, which Set_New switches between web-service and direct mode.
' Send_Event_Click triggers a form control by its name, and MDL_Hot_key uses it to route Ctrl
' shortcuts and F12, trying several control names in turn. The E_Data_ helpers and
' E_ExecuteNonquery wrap E_Data to read a record by primary key, get a maximum key and run
' parameterized commands, so a Set_New constructor must run before any of them.
Imports RALVELIN.EMVC
Imports RALVELIN.EMVC.Subs

''' <summary>
''' Shared state filled by Set_New. E_Public, E_Error and RALVELIN_User stay Nothing until one of
''' its constructors runs.
''' </summary>
Public Module Mdl_Public
    Public zForm_BackColor As System.Drawing.Color
    Public zcmd_BackColor As System.Drawing.Color
    Public E_Public As RALVELIN.Public.Poblic
    Public E_Error As RALVELIN.Error.RALVELIN_Error
    Public RALVELIN_Adad As New RALVELIN.Public.Adad_To_Harf
    Public E_Data As New RALVELIN_Data
    Public RALVELIN_User As RALVELIN.Public.User
    ' stays out: hides its strings (Get_Str reads a string table this copy does not have).
#If Hidden_Strings Then
    Public FTP_U_ENC As String = Get_Str(267)
#End If

    ''' <summary>
    ''' Searches the form and all nested containers for the named control and clicks the first match
    ''' only if it is enabled. The members are late-bound on Object, so a missing control (the array
    ''' is empty and X(0) throws) or a control without PerformClick lands in the empty Catch and
    ''' yields False.
    ''' </summary>
    Public Function Send_Event_Click(ByVal Sender As Form, ByVal Name_Command As String) As Boolean
        Try
            Dim X() As Object = Sender.Controls.Find(Name_Command, True)
            If X(0) IsNot Nothing Then
                If X(0).Enabled = True Then
                    X(0).Focus()
                    X(0).PerformClick()
                    Return True
                End If

            End If
        Catch
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Call from a form's KeyDown with the form as sender. It runs for any key pressed with Ctrl
    ''' held, or for F12 alone, and returns at once when Ctrl itself is the key. Where several names
    ''' are listed, they are tried in order and the first clicked control ends the search. For
    ''' example, Ctrl+N on a form with only cmd_N fails on Bt_Add_New_Record and then clicks cmd_N.
    ''' </summary>
    Public Sub MDL_Hot_key(ByVal sender As Object, ByVal KeyCode As System.Windows.Forms.KeyEventArgs)
        If KeyCode.Control Or KeyCode.KeyCode = Keys.F12 Then
            If KeyCode.KeyCode = Keys.ControlKey Then Exit Sub
            Select Case KeyCode.KeyCode
                Case Keys.S
                    Send_Event_Click(sender, "cmd_SAve")
                Case Keys.N
                    If Send_Event_Click(sender, "Bt_Add_New_Record") = True Then Exit Sub
                    If Send_Event_Click(sender, "cmd_N") = True Then Exit Sub
                    If Send_Event_Click(sender, "CMD_N_AMAR") = True Then Exit Sub
                Case Keys.A
                    Send_Event_Click(sender, "Ntb_AMAR")
                Case Keys.M
                    Send_Event_Click(sender, "T_Moeen")
                Case Keys.E
                    If Send_Event_Click(sender, "CMD_ENTEGAL") = True Then Exit Sub
                    If Send_Event_Click(sender, "Excel_Utility") = True Then Exit Sub

                Case Keys.D
                    If Send_Event_Click(sender, "cmd_Documents") = True Then Exit Sub
                    If Send_Event_Click(sender, "T_DOCUMENT") = True Then Exit Sub
                Case Keys.Return
                    If Send_Event_Click(sender, "cmd_Live") = True Then Exit Sub
                    If Send_Event_Click(sender, "Live_Camera") = True Then Exit Sub
                    If Send_Event_Click(sender, "cmd_Send_SMS") = True Then Exit Sub


                Case Keys.P
                    Send_Event_Click(sender, "cmd_Preview")
                Case Keys.F
                    Send_Event_Click(sender, "CMD_FIND")
                Case Keys.K
                    'کلید ثبت مرجوعی
                    Send_Event_Click(sender, "cmd_RET")
                Case Keys.Back
                    Send_Event_Click(sender, "cmd_Back")
                ' Reached by F12 with or without Ctrl, because the outer test accepts F12 on its
                ' own.
                Case Keys.F12
                    Send_Event_Click(sender, "CMD_VIEW")

                Case Keys.T
                    Send_Event_Click(sender, "CMD_MORE")
            End Select


        End If
    End Sub

    ' stays out: hides its strings (Get_Str).
#If Hidden_Strings Then
    Public Function Empty_Text_Error(ByVal Caption As String) As String
        Dim Lbl As String = Nothing
        If Not Caption = Nothing Then
            Lbl = Caption.Replace(":", "")
        End If
        Return Get_Str(268) & " " & Lbl & Get_Str(274)
    End Function
#End If

    Public Function E_Data_Max(ByVal MeForm As Form, ByVal xCls_Object As MVC_Classes) As Long
        Return E_Data.Max_Data(MeForm, xCls_Object.Z_Name_Table, xCls_Object.Z_Name_PK, 1)
    End Function

    ''' <summary>
    ''' Appends a WHERE test on the primary key to the object's Select_SQL and adds SQL_Extra after
    ''' it, so SQL_Extra must be text that can follow that condition, such as an AND or ORDER BY
    ''' clause. Returns False when the query fails or finds no row. Otherwise the object loads
    ''' itself from the table and the function returns True.
    ''' </summary>
    Public Function E_Data_Select(ByVal MeForm As Form, ByRef xCls_Object As MVC_Classes, ByVal Code_Data As Long, Optional ByVal SQL_Extra As String = Nothing) As Boolean
        Dim dt_Data As New DataTable
        Dim SQL As String = xCls_Object.Select_SQL & " WHERE " & xCls_Object.Z_Name_PK & " = @Code_Data " & SQL_Extra

        Dim xParams As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        xParams.Add("@Code_Data", SqlDbType.Int, Code_Data, False, 0)

        If Not E_Data.Open_Data(MeForm, dt_Data, SQL, xParams.Params, True) Then Return False
        If dt_Data.Rows.Count = 0 Then Return False
        xCls_Object.Load_From_DB(dt_Data)
        Return True
    End Function


    ''' <summary>
    ''' A Nothing collection is replaced with an empty one so .Params can be read. Rows_Affected is
    ''' passed along, but only the success flag is returned.
    ''' </summary>
    Public Function E_ExecuteNonquery(ByVal MeForm As Form, ByVal _CommnadSQL As String, ByVal xPa As Data.Databank.RALVELIN_ParametrCollection) As Boolean
        Dim Rows_Affected As Long
        If xPa Is Nothing Then
            xPa = New Data.Databank.RALVELIN_ParametrCollection
            Return E_Data.ExecuteNonquery(MeForm, _CommnadSQL, CommandType.Text, xPa.Params, True, Rows_Affected)
        Else
            Return E_Data.ExecuteNonquery(MeForm, _CommnadSQL, CommandType.Text, xPa.Params, True, Rows_Affected)
        End If
    End Function


End Module
