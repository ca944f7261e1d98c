''' <summary>
''' Turns one source document, chosen by a record code and a document kind, into an accounting
''' voucher. On load, a stored procedure picked by the kind copies the document's debit and credit
''' lines into a temporary view. The grid then shows that view, and it stays the working set until
''' the form goes away. Picking a period proposes a voucher number, and the issue button sends the
''' view, number, date, description, user and period database to dbo.PR_Sanad, then marks the source
''' record as posted with that number. Button1 marks the record posted without issuing, and closing
''' or disposing drops the temporary view.
''' </summary>
Public Class frm_Sanad

    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Dim MainName As String
    Dim SQL_Report As String
    Dim Code_Faktor As Long
    Dim Noe_Report As Z_SH.Noe_RENMENO
    ''' <summary>
    ''' Temporary view name, taken once when the form is built; every fill, grid query, issue and
    ''' drop below uses this same name, so it must stay fixed for the form's life.
    ''' </summary>
    Dim tmp_View As String = RALVELIN_Public.Get_TMP_Name("S_Faktor", False)
    ''' <summary>
    ''' Code_Faktor is the key of the source record in whichever table Noe_Report selects; a
    ''' non-empty Sharh becomes the voucher description and keeps RENMENO_Sanad from replacing it.
    ''' </summary>
    Public Sub New(ByVal Code_Faktor As Long, ByVal Noe_Report As Integer, ByVal zCaption As String, ByVal SQL_Report As String, ByVal Sharh As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Noe_Report = Noe_Report
        Me.Code_Faktor = Code_Faktor
        Me.SQL_Report = SQL_Report
        ' The grid's connection is set here, before Load runs the grid query in RENMENO_Sanad.
        MSH.xCon = RALVELIN_Data.Con
        Z_Date1.Text = MeDate
        txtSharh.Text = Sharh
    End Sub

    ''' <summary>
    ''' Dispose, as called from the failure paths below, does not raise FormClosing, so the drop is
    ''' also done here; a normal close runs both handlers and so sends Del_Filde twice.
    ''' </summary>
    Private Sub frm_Sanad_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        RALVELIN_Data.Sql_Command(Me, " Del_Filde " & tmp_View, True, "", Nothing)
    End Sub

    Private Sub frm_Sanad_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        RALVELIN_Data.Sql_Command(Me, " Del_Filde " & tmp_View, True, "", Nothing)
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The temporary view must be filled before the grid reads it in RENMENO_Sanad.
        RENMENO()
        RALVELIN_Data.FillComboBox(Me, cmbDore, "Select Code_Dore from AT_Dore", False, -1)
        ' Selects the last period listed; this raises SelectedIndexChanged, which fills the
        ' voucher number. With no periods the index is -1 and the number box stays as it was.
        cmbDore.SelectedIndex = cmbDore.Items.Count - 1
    End Sub

    Private Sub MSH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSH.DoubleClick
        ' Double-clicking a grid row acts as the issue button, since cmdSelect is passed as sender
        ' and so passes the name check.
        cmdSelect_Click(cmdSelect, Nothing)
    End Sub

    Sub RENMENO()
        cmdSelect.Visible = True
        ' Any run-time error while filling or showing the view jumps to ErrorHandler, which
        ' reports it under 'RENMENO_' plus the form caption.
        On Error GoTo ErrorHandler
        ' Each kind runs its own procedure with the record code and the quoted temporary view
        ' name, and the form is disposed if that command reports failure; a kind not listed fills
        ' nothing before the grid is read.
        Select Case Noe_Report
            Case Z_SH.Noe_RENMENO.A_Faktor
                If RALVELIN_Data.Sql_Command(Me, "dbo.PR_View_Faktor " & Code_Faktor & ",'" & tmp_View & "' ", True, "", Nothing) = False Then
                    Me.Dispose()
                End If

            Case Z_SH.Noe_RENMENO.A_Tahvil
                If RALVELIN_Data.Sql_Command(Me, "dbo.PR_View_Tavhvil " & Code_Faktor & ",'" & tmp_View & "' ", True, "", Nothing) = False Then
                    Me.Dispose()
                End If
            Case Z_SH.Noe_RENMENO.A_Enteghal
                If RALVELIN_Data.Sql_Command(Me, "dbo.PR_View_Enteghal " & Code_Faktor & ",'" & tmp_View & "' ", True, "", Nothing) = False Then
                    Me.Dispose()
                End If
            Case Z_SH.Noe_RENMENO.A_Tamir
                If RALVELIN_Data.Sql_Command(Me, "dbo.PR_View_Tamir " & Code_Faktor & ",'" & tmp_View & "' ", True, "", Nothing) = False Then
                    Me.Dispose()
                End If
            Case Z_SH.Noe_RENMENO.A_Afzayesh
                If RALVELIN_Data.Sql_Command(Me, "dbo.PR_View_Afzayesh " & Code_Faktor & ",'" & tmp_View & "' ", True, "", Nothing) = False Then
                    Me.Dispose()
                End If
            Case Z_SH.Noe_RENMENO.A_Forosh
                If RALVELIN_Data.Sql_Command(Me, "dbo.PR_View_Forosh " & Code_Faktor & ",'" & tmp_View & "' ", True, "", Nothing) = False Then
                    Me.Dispose()
                End If
            Case Z_SH.Noe_RENMENO.A_Estehlak
                If RALVELIN_Data.Sql_Command(Me, "dbo.PR_View_Estehlak " & Code_Faktor & ",'" & tmp_View & "' ", True, "", Nothing) = False Then
                    Me.Dispose()
                End If
            Case Z_SH.Noe_RENMENO.A_Zayeat
                If RALVELIN_Data.Sql_Command(Me, "dbo.PR_View_Zayeat " & Code_Faktor & ",'" & tmp_View & "' ", True, "", Nothing) = False Then
                    Me.Dispose()
                End If
        End Select
        RENMENO_Sanad()
        Exit Sub
ErrorHandler:
        RALVELIN_Error.Error_Box(Err, Me, "RENMENO_" & Me.Text, True, "")
    End Sub

    Public Sub cmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelect.Click, Button1.Click
        Dim Code_Sanad As Long = -1
        ' Only the issue button or a grid double-click creates a voucher; Button1 skips straight
        ' to the update with Code_Sanad still -1, so the record is flagged with Code_S = -1.
        If sender.name = cmdSelect.Name Then
            If RALVELIN_Error.MDL_MsgBox("سند حسابداری صادر شود؟", 4, "", 0) <> MsgBoxResult.Yes Then Exit Sub
            ' The number in the box (proposed from Max_Sanad, maybe edited) is the one the voucher
            ' is issued under, shown in the success message and stored on the record.
            Code_Sanad = txtCode.Z_Val()
            ' The last argument is the accounting database of the company and period, the one
            ' Dore_Select points Max_Sanad and H_Name_Hesab at: company 5 and period 1402 give
            ' 'RENBEBEX_Maly_5_1402'. Quotes in the date and description are
            ' doubled so they stay inside the SQL string literals.
            If RALVELIN_Data.Sql_Command(Me, "dbo.PR_Sanad '" & tmp_View & "'," & _
                                     txtCode.Z_Val() & ",'" & Z_Date1.Text.Replace("'", "''") & "','" & txtSharh.Text.Replace("'", "''") & "'," _
                                     & RALVELIN_User.z_User.Code_User & ",'RENBEBEX_Maly_" _
                                     & Dore_Select(Val(cmbDore.Text)) _
                                     & "_" & Val(cmbDore.Text) & "'", True, "", Nothing) = False Then
                ' A failed issue leaves the source record untouched and the form open.
                Exit Sub
            Else
                RALVELIN_Error.MDL_MsgBox("ارسال سند با موفقیت انجام شد" & vbCrLf & "سند شماره " & Code_Sanad, 0, "", 0)
            End If
        End If
        ' Flags the source record with BGN = 1 and the voucher number. The form closes only when
        ' this update succeeds, so a failed update leaves it open even though the voucher was
        ' already issued.
        Select Case Me.Noe_Report
            Case Z_SH.Noe_RENMENO.A_Faktor
                If RALVELIN_Data.Sql_Command(Me, "Update AT_Faktor Set BGN = 1,Code_S =" & Code_Sanad & " Where Code_F =" & Code_Faktor, True, "", Nothing) = True Then Me.Dispose()
            Case Z_SH.Noe_RENMENO.A_Tahvil
                If RALVELIN_Data.Sql_Command(Me, "Update A_Tahvil Set BGN = 1,Code_S =" & Code_Sanad & " Where Code_Tahvil =" & Code_Faktor, True, "", Nothing) = True Then Me.Dispose()
            Case Z_SH.Noe_RENMENO.A_Enteghal
                If RALVELIN_Data.Sql_Command(Me, "Update A_Enteghal Set BGN = 1,Code_S =" & Code_Sanad & " Where Code_Enteghal =" & Code_Faktor, True, "", Nothing) = True Then Me.Dispose()
            Case Z_SH.Noe_RENMENO.A_Tamir
                If RALVELIN_Data.Sql_Command(Me, "Update A_Tamir Set BGN = 1,Code_S =" & Code_Sanad & " Where Code_Tamir =" & Code_Faktor, True, "", Nothing) = True Then Me.Dispose()
            Case Z_SH.Noe_RENMENO.A_Afzayesh
                If RALVELIN_Data.Sql_Command(Me, "Update A_Afzayesh Set BGN = 1,Code_S =" & Code_Sanad & " Where Code_Afzayesh =" & Code_Faktor, True, "", Nothing) = True Then Me.Dispose()
            Case Z_SH.Noe_RENMENO.A_Forosh
                If RALVELIN_Data.Sql_Command(Me, "Update A_Forosh Set BGN = 1,Code_S =" & Code_Sanad & " Where Code_Forosh =" & Code_Faktor, True, "", Nothing) = True Then Me.Dispose()
            Case Z_SH.Noe_RENMENO.A_Estehlak
                If RALVELIN_Data.Sql_Command(Me, "Update A_Estehlak Set BGN = 1,Code_S =" & Code_Sanad & " Where Code_Estehlak =" & Code_Faktor, True, "", Nothing) = True Then Me.Dispose()
            Case Z_SH.Noe_RENMENO.A_Zayeat
                If RALVELIN_Data.Sql_Command(Me, "Update A_Zayeat Set BGN = 1,Code_S =" & Code_Sanad & " Where Code_Zayeat =" & Code_Faktor, True, "", Nothing) = True Then Me.Dispose()
        End Select
    End Sub
    Sub RENMENO_Sanad()
        MainName = "RENMENO_Faktor"
        ' Ordering by Bed descending puts debit lines first, so row 0, used below for the
        ' description, is the largest debit line.
        Dim CMD As String = "SELECT Code_H as [کد حساب] ,Code_SF as [کد سرفصل] ,Name_H as [نام حساب] ,Sharh as [شرح] ,Bed as [بدهکار] ,Bes as [بستانکار] ,Code_PR as [پروژه] ,Code_Hz as [مرکز هزینه]  FROM " & tmp_View & "  Order By Bed Desc "
        MSH.Initialize(CMD, True, "4", "5", "", -1, Nothing, "")
        ' Eight widths, one per SELECT column in the same order.
        MSH.Resize_Grid("100,50,150,200,100,100,50,50", "")
        If MSH.RowCount > 0 AndAlso txtSharh.Text = "" Then
            ' Without a description from the caller the first line's is used; the cell is looked up
            ' by its Persian alias, which must match the SELECT above.
            txtSharh.Text = MSH.Rows(0).Cells("شرح").Value
        End If
    End Sub

    Private Sub cmbDore_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDore.SelectedIndexChanged
        ' A period whose Dore_Select result is zero or less gets no proposed number, and the box
        ' is cleared.
        Dim Code_Dore As Long = Dore_Select(Val(cmbDore.Text))
        If Code_Dore > 0 Then
            txtCode.Text = RALVELIN_Data.Find_Data(Me, "Select dbo.Max_Sanad()")
        Else
            txtCode.Clear()
        End If

    End Sub
End Class
