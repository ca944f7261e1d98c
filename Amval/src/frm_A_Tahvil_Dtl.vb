''' <summary>
''' Adds or edits one asset line in a handover detail table whose name is passed in. The constructor
''' limits the asset picker Z_KH_DTL with an SQL filter. Loading fills the controls from the
''' existing row when TableCode is positive. Picking an asset refreshes the plate through Get_Pelak
''' and fills the price from AT_Faktor_DTL. Saving validates, asks before reusing a plate found on
''' another asset, then inserts or updates and calls Empty, which returns the form to insert mode
''' for the next line. Owner must expose RENMENO, which is called late-bound after each save.
''' </summary>
Public Class frm_A_Tahvil_Dtl
#Region "Variable"
    Dim TableCode As Long
    Dim TableName As String
    Dim Parent_Code As Long
    Dim Code_Shobe As Long
    ''' <summary>
    ''' Set only by L_data when a row is found. It decides between update and insert in S_Data, and
    ''' Empty clears it.
    ''' </summary>
    Dim EditMode As Boolean = False
#End Region

#Region "Active From Class"
    Sub New(ByVal Parent_Code As Long, ByVal TableName As String, ByVal Code_Anbar As Long, Optional ByVal TableCode As Long = 0, Optional ByVal Code_Shobe As Long = 0)
        Me.Parent_Code = Parent_Code
        Me.TableName = TableName
        Me.TableCode = TableCode
        Me.Code_Shobe = Code_Shobe

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Z_KH_DTL.IS_Tekrar = True

        If Parent_Code > 0 Then
            ' Lists only assets bought for this warehouse, minus any asset already in another
            ' handover or in another line of TableName. A positive Parent_Code keeps that handover's own rows
            ' pickable, so editing an existing handover can still show its assets.
            Z_KH_DTL.SQL = " AND Code_Amval in(Select Code_Amval From AT_Faktor_DTL D inner Join AT_Faktor F On D.Code_F = F.Code_F Where Code_Anbar=" & Code_Anbar & ") AND Code_Amval Not IN (Select Code_Amval From A_Tahvil_Dtl Where Code_Tahvil <>" & Parent_Code & " Union Select Code_Amval From " & TableName & " Where ID_TH <> " & TableCode & ")"
        Else
            ' Without a parent, any asset already in an A_Tahvil_Dtl row is hidden. TableCode goes
            ' into the text so the row being edited keeps its own asset pickable, and Empty later
            ' rewrites that part.
            Z_KH_DTL.SQL = " AND Code_Amval in(Select Code_Amval From AT_Faktor_DTL D inner Join AT_Faktor F On D.Code_F = F.Code_F Where Code_Anbar=" & Code_Anbar & ") AND Code_Amval Not IN (Select Code_Amval From A_Tahvil_Dtl Union Select Code_Amval From " & TableName & " Where ID_TH <> " & TableCode & ")"
        End If
        lbl_Fild_1.Text = Tahvil_Filde_1
        lbl_Fild_2.Text = Tahvil_Filde_2
    End Sub
#End Region

#Region "Form Handles"
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblHorof.Text = Nothing
        ' Only an existing row is loaded; a new line starts with empty controls.
        If TableCode > 0 Then L_data()
    End Sub
#End Region

#Region "Component Handles"
    Private Sub Z_S_Kala_Z_Change(ByVal sender As Object) Handles Z_KH_DTL.Z_Change
        Get_Pelak(Me, TableCode, TableName, Code_Shobe, Z_KH_DTL.Val_ID(), txtPelak.Text, txtPelak_Old.Text)
        ' The price defaults to the purchase-invoice price of the chosen asset; the user can still
        ' change it before saving.
        Z_Price1.z_Price = RALVELIN_Data.Find_Dual_Data(Me, "Select Price From AT_Faktor_DTL Where Code_Amval = " & Z_KH_DTL.Val_ID)
    End Sub
#End Region

#Region "Function"
    Sub L_data()
        On Error GoTo L0

        Dim ds As New DataSet
        ' If the read fails or no row matches, the method leaves quietly with EditMode still
        ' False, so a later save inserts.
        If Not RALVELIN_Data.Open_Data(Me, ds, "Select Code_Amval,Price,SN1,SN2,Pelak_N from " & TableName & " Where ID_TH = " & TableCode) Then Exit Sub
        Dim dt As DataTable = ds.Tables("DB")
        If dt.Rows.Count = 0 Then Exit Sub

        EditMode = True
        Z_KH_DTL.ID = Val(dt.Rows(0)("Code_Amval").ToString())
        Z_Price1.z_Price = Val(dt.Rows(0).Item("Price"))
        txtFild1.Text = dt.Rows(0)("SN1").ToString()
        txtFild2.Text = dt.Rows(0)("SN2").ToString()
        txtPelak.Text = dt.Rows(0)("Pelak_N").ToString()
        ' Exit Sub keeps a successful load from falling into the error handler below.
        dt = Nothing
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0

        Dim query As String = ""

        If EditMode Then
            query = " Update " & TableName & " Set "
            query &= "  Code_Amval = " & Val(Z_KH_DTL.ID)
            query &= ", Price = " & Val(Z_Price1.z_Price)
            query &= ", SN1 = '" & txtFild1.Text.Trim.Replace("'", "''") & "'"
            query &= ", SN2 = '" & txtFild2.Text.Trim.Replace("'", "''") & "'"
            query &= ", Pelak_N = '" & txtPelak.Text.Trim.Replace("'", "''") & "'"
            query &= "  Where ID_TH =" & TableCode
        Else
            query = "Insert into " & TableName & " (Code_Amval,Price,SN1,SN2,Pelak_N) values("
            query &= " " & Val(Z_KH_DTL.ID)
            query &= ", " & Val(Z_Price1.z_Price)
            query &= ", '" & txtFild1.Text.Trim.Replace("'", "''") & "'"
            query &= ", '" & txtFild2.Text.Trim.Replace("'", "''") & "'"
            query &= ", '" & txtPelak.Text.Trim.Replace("'", "''") & "'"
            query &= ")"
        End If

        ' On failure it returns False without clearing the controls, so the input stays for
        ' another try.
        If Not RALVELIN_Data.Sql_Command(Me, query) Then Return False
        Empty()
        ' RENMENO is called late-bound through CObj, so an owner without it raises an error that
        ' lands in the L0 handler.
        CObj(Owner).RENMENO()
        Return True
' Only reached on an error; the function then returns its default, False.
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)
    End Function
    Private Sub Empty()
        Z_KH_DTL.Clear()
        lblHorof.Text = ""
        txtFild1.Clear()
        txtFild2.Clear()
        Z_Price1.Clear()
        txtPelak.Clear()
        txtPelak_Old.Clear()
        ' With TableCode 15, the text "Where ID_TH <> 15)" becomes "Where ID_TH <> 0)", so the
        ' saved row's asset is no longer offered. This must run before TableCode is zeroed,
        ' because the search text is built from it.
        Z_KH_DTL.SQL = Replace(Z_KH_DTL.SQL, " Where ID_TH <> " & TableCode & ")", " Where ID_TH <> 0)")
        TableCode = 0
        EditMode = False
    End Sub
#End Region

#Region "Button Handles"
    Sub CmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSave.Click
        If Z_KH_DTL.Check_Validate = False Then Exit Sub
        If Z_Price1.Check_Validate(Nothing, True) = False Then Exit Sub

        ' Looks for a different asset in AT_Amval with the same non-empty plate. Any answer but
        ' Yes cancels the save.
        If Val(RALVELIN_Data.Find_Data(Me, "Select Code_Amval From AT_Amval Where Pelak = '" & txtPelak.Text.Replace("'", "''") & "' AND Pelak <> '' AND Code_Amval <> " & Z_KH_DTL.ID)) > 0 Then
            If RALVELIN_Error.MDL_MsgBox("این پلاک تکراری است؛ ذخیره شود؟", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.YesNo, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.Button1) <> MsgBoxResult.Yes Then Exit Sub
        End If

        ' The result is ignored; focus returns to the picker whether or not the save worked.
        S_Data()
        Z_KH_DTL.Focus()
    End Sub
#End Region

End Class
