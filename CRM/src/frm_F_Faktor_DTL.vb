' Lets the user add or edit one item row of an invoice detail kept in the table named by TMP_DTL.
' The user picks a warehouse and an item, chooses a unit, enters quantity, unit factor, price and
' discount, and then saves. Changing the item reloads its suggested price, its last price, its
' unit list into zVahed and its stock figure, and a warehouse change triggers the same reload. The
' unit, quantity, factor, price and discount handlers call one another so the equivalent-quantity
' label and the totals stay current. CmdSave_Click validates the input and calls S_Data, which
' writes the row, clears the form through Empty and asks the parent form to refresh.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Design
Imports System.Drawing.Imaging
Public Class frm_F_Faktor_DTL
    Dim xCls_Object As New Cls_F_Faktor_DTL
    Dim xCls_Contacts As Cls_Contacts
    ''' <summary>
    ''' Row being edited; 0 means a new row. Empty resets it to 0, and in barcode mode S_Data may
    ''' replace it with the code of an existing row before saving.
    ''' </summary>
    Dim TableCode As Int64
    Dim Meform As Object
    Dim x_Vahed As String
    Dim x_Zarib As Double
    Dim x_NUM As Double
    ''' <summary>
    ''' One entry per row of the unit list loaded for the current item, indexed the same as
    ''' cmbVahed's items; index 0 is the item's base unit.
    ''' </summary>
    Dim zVahed() As CRM.Z_MVC.Cls_F_Kala.zn_Vahed
    Dim Noe_Faktor As CRM.Z_MVC.Cls_F_Faktor.Enum_Faktor
    ''' <summary>
    ''' Warehouse ID last applied, so a warehouse change reloads item data only when the ID really
    ''' differs.
    ''' </summary>
    Dim Code_AN As Int64
    Dim cCode_Contacts As Int64
    Dim Code_F_Dore As Int64
    ''' <summary>
    ''' Factor and allowed deviation of the selected variable-factor unit; CmdSave_Click accepts
    ''' txtZarib only within xZarib ± xTolerans.
    ''' </summary>
    Dim xZarib As Double
    Dim xTolerans As Double
    '*********************************************************************************************************
    Public Sub New(ByVal Meform As System.Windows.Forms.Form, ByVal Noe_Faktor As CRM.Z_MVC.Cls_F_Faktor.Enum_Faktor, ByVal xCls_Contacts As Cls_Contacts, ByVal TableCode As Int64, ByVal TMP_DTL As String, ByVal cCode_F As Int64, ByVal cDate_F As String, ByVal Code_F_Dore As Int64, ByVal cCode_Contacts As Int64)
        ' Context is stored first, but the item selector's properties are set after
        ' InitializeComponent, because the Z_S_Kala control only exists once that call has run.
        Me.Noe_Faktor = Noe_Faktor
        Me.Meform = Meform
        Me.TableCode = TableCode
        Me.xCls_Contacts = xCls_Contacts
        Me.Code_F_Dore = Code_F_Dore
        xCls_Object.Z_Name_Table = TMP_DTL
        Me.cCode_Contacts = cCode_Contacts
        InitializeComponent()
        Me.Z_S_Kala.Faktor_Noe = Noe_Faktor
        Me.Z_S_Kala.Code_Faktor = cCode_F
        Me.Z_S_Kala.Date_Faktor = cDate_F
        Me.Z_S_Kala.Code_F_Dore = Code_F_Dore
        ' Unit price is editable only for users whose IS_Price flag is set.
        Me.Z_Price_Vahed.Enabled = E_User.z_User.IS_Price
    End Sub

    '********************************************************************************************************


    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The item selector needs the warehouse for its own lookups, so it gets the warehouse ID
        ' before any data is loaded.
        Z_S_Kala.Code_AN = Me.Z_S_Anbar.ID
        Me.lblHorof.Text = Nothing
        Me.lblMoadel.Text = Nothing
        Me.lblVahed.Text = Nothing

        ' A positive TableCode means an existing row, which is read back through L_Data; a new row
        ' starts in the default warehouse.
        If TableCode > 0 Then
            L_Data()
        Else
            Me.Z_S_Anbar.Value = F_Setting.Anbar_Default
        End If
        ' Focus is set from a one-shot timer tick after loading rather than in Load itself; the
        ' tick handler disables the timer, so it runs once.
        Me.Timer1.Enabled = True
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        If Me.Z_S_Anbar.Value = 0 Then
            Z_S_Anbar.Focus()
        Else
            Me.Z_S_Kala.Focus()
        End If
    End Sub
    Private Sub Z_S_Anbar_Z_Change(ByVal sender As Object) Handles Z_S_Anbar.Z_Change
        Z_S_Kala.Code_AN = Z_S_Anbar.ID
        ' Price, units and stock all depend on the warehouse, so the item change handler is rerun
        ' only when the ID actually changed.
        If Not Code_AN = Z_S_Anbar.ID Then
            Call Z_S_Kala_Z_Change(Z_S_Kala, Nothing)
        End If
        Code_AN = Z_S_Anbar.ID
    End Sub

    Private Sub txt_Takhfif_P_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Takhfif_P.TextChanged
        ' Discount amount is a percentage of the unit price, e.g. 1000 with 10 percent gives 100.
        Me.Z_Price_Takhfif.Value = (Z_Price_Vahed.Value * txt_Takhfif_P.Value) / 100
    End Sub
    Private Sub Price_Vahed_Z_Change(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Z_Price_Takhfif.Z_Change, Z_Price_Vahed.Z_Change
        If Sender.name = Z_Price_Vahed.Name Then lblHorof.Text = Z_Price_Vahed.z_Horof()
        ' Totals are recomputed only while Z_Price_Jame shows a white background.
        If Me.Z_Price_Jame.BackColor = Color.White Then
            ' Example: unit 1000, discount 100, factor 12, quantity 3 gives Price_Jame2 = 900 × 12
            ' = 10800 per entered unit and a total of 10800 × 3 = 32400.
            Me.Price_Jame2.z_Price = Math.Round((Z_Price_Vahed.z_Price - Z_Price_Takhfif.z_Price) * Val(txtZarib.Z_Val_Ashar()))
            Z_Price_Jame.z_Price = Me.Price_Jame2.z_Price * Convert.ToDouble(Me.txtNUM.Z_Val_Ashar)
        End If
    End Sub
    Private Sub txtZarib_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZarib.TextChanged
        ' A factor change affects the equivalent label and the totals exactly as a quantity change
        ' does, so it reuses that handler.
        Call txtNUM_TextChanged(sender, e)
    End Sub

    Private Sub cmbVahed_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVahed.SelectedIndexChanged
        Me.lblVahed.Text = Me.cmbVahed.Items(Me.cmbVahed.SelectedIndex).ToString()
        ' Index 0 is the base unit, whose factor is fixed at 1, so the equivalent label is hidden
        ' and the factor cannot be edited.
        Select Case Me.cmbVahed.SelectedIndex
            Case 0
                Me.lblMoadel.Visible = False
                txtZarib.Enabled = False
                Me.txtZarib.Text = 1
                Return
        End Select
        Me.lblMoadel.Visible = True
        Me.txtZarib.Text = zVahed(Me.cmbVahed.SelectedIndex).Num_Vahed
        ' Only variable-factor units let the user edit the factor; their nominal factor and
        ' tolerance are kept for the range check on save.
        If zVahed(Me.cmbVahed.SelectedIndex).is_Zarib Then
            Me.txtZarib.Enabled = True
            Me.xZarib = zVahed(Me.cmbVahed.SelectedIndex).Num_Vahed
            xTolerans = zVahed(Me.cmbVahed.SelectedIndex).Tolerans
        Else
            Me.txtZarib.Enabled = False
        End If

    End Sub

    Private Sub txtNUM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNUM.TextChanged
        If Me.lblMoadel.Visible And cmbVahed.Items.Count > 0 Then
            ' The label is expressed in the base unit name from zVahed(0), e.g. quantity 3 with
            ' factor 12 shows 36 base units.
            Me.lblMoadel.Text = "معادل " & Val(Me.txtNUM.Text) * Val(Me.txtZarib.Text) & " " & zVahed(0).Name_Vh
        Else
            Me.lblMoadel.Text = Nothing
        End If
        If GB_Price.Visible Then
            Call Price_Vahed_Z_Change(Z_Price_Vahed, e)
        End If

    End Sub

    Private Sub Z_S_Kala_Z_KeyLost(sender As Object, e As KeyPressEventArgs, IS_Code As Boolean) Handles Z_S_Kala.Z_KeyLost
        ' In barcode mode, an item entered by code is saved immediately with quantity 1 if none
        ' was typed; otherwise the cursor moves to the quantity.
        If F_Setting.IS_Barcode And Z_S_Kala.Value > 0 And IS_Code Then
            If Me.txtNUM.Value = 0 Then Me.txtNUM.Value = 1
            Call CmdSave_Click(CmdSave, Nothing)
        Else
            txtNUM.Focus()
        End If
    End Sub
    Private Sub Z_S_Kala_Z_Change(sender As Object, e As EventArgs) Handles Z_S_Kala.Z_Change
        Dim DT As New DataSet
        Dim objcmd As SqlClient.SqlDataAdapter = Nothing
        Dim par As RALVELIN.Data.Databank.RALVELIN_ParametrCollection

        x_NUM = 0
        If Z_S_Kala.Text = "" Then Exit Sub

        par = New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        par.Add("@Code_F_Kala", SqlDbType.Int, Val(Z_S_Kala.ID))
        par.Add("@Noe", SqlDbType.TinyInt, Val(xCls_Contacts.Noe_Price.Value))
        par.Add("@Date_", SqlDbType.VarChar, MeDate)
        Try
            ' Only a new row fetches the suggested price for the contact's price type; an existing
            ' row keeps the price loaded by L_Data.
            If TableCode = 0 Then
                Z_Price_Vahed.Value = E_Data.Find_Data(Me, "Select dbo.Get_A_Price(@Code_F_Kala,@Noe,@Date_) AS Price_Kala ", par.Params)
            End If
            lbl_LastPrice.Text = E_Public.Mdl_Price_Format(xCls_Contacts.Last_Price(Me, Z_S_Kala.Value))

            ' The first part of the union yields the item's own unit with factor 1, and the second
            ' part adds its alternative units with their factors and tolerances.
            If Not E_Data.Open_Data(Me, DT, "Select 0, K.Code_F_Kala ,Code_F_Vahed,Vahed_F_Kala as Name_VH , 1 as Num_KVH,  1 as Zarib,0 as Tolerans, 1 as BGN FROM  V_F_Kala AS K 
            Where K.Code_F_Kala  = " & Val(Z_S_Kala.ID) & " And K.Code_F_Dore = " & Code_F_Dore & " 
            Union All Select 1, K.Code_F_Kala ,V.Code_F_Vahed, Name_VH , Num_KVH,  Zarib, Tolerans, 1 as BGN FROM  V_F_Kala AS K Inner Join V_F_Vahed_K V On K.Code_F_Kala = V.Code_F_Kala
            Where K.Code_F_Kala  = " & Val(Z_S_Kala.ID) & " And K.Code_F_Dore = " & Code_F_Dore, objcmd, "DB") Then
                ' If the query fails, saving is disabled and the stock lookup below is skipped as
                ' well.
                CmdSave.Enabled = False
                Exit Sub
            End If

            Me.cmbVahed.Items.Clear()
            If DT.Tables("DB").Rows.Count > 0 Then
                Me.CmdSave.Visible = True
                Me.CmdSave.Enabled = True
                Dim Kv As Integer
                Kv = DT.Tables("DB").Rows.Count - 1
                ' The array is sized to the row count, and every field of each entry is then
                ' overwritten in the loop.
                ReDim Preserve zVahed(Kv)

                For I = 0 To DT.Tables("DB").Rows.Count - 1
                    zVahed(I).Index = I
                    zVahed(I).Code_VH = Val(DT.Tables("DB").Rows(I)("Code_F_Vahed"))
                    zVahed(I).Name_Vh = DT.Tables("DB").Rows(I)("Name_VH").ToString
                    zVahed(I).Num_Vahed = Val(DT.Tables("DB").Rows(I)("Num_KVH"))
                    ' The Zarib column is converted to Boolean; the base-unit row carries 1, but
                    ' index 0 is handled separately in cmbVahed_SelectedIndexChanged.
                    zVahed(I).is_Zarib = DT.Tables("DB").Rows(I)("Zarib")
                    zVahed(I).Tolerans = Val(DT.Tables("DB").Rows(I)("Tolerans"))
                    Me.cmbVahed.Items.Add(zVahed(I).Name_Vh)
                Next
                ' Selecting index 0 and then index 1 makes the first alternative unit the default
                ' whenever one exists.
                If Me.cmbVahed.Items.Count > 0 Then Me.cmbVahed.SelectedIndex = 0
                If Me.cmbVahed.Items.Count > 1 Then Me.cmbVahed.SelectedIndex = 1
            Else
                Me.CmdSave.Visible = False
            End If

        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "L_Kala_" & Me.Text)
        End Try
        '-------------------------------------------------------------------------
        par = New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        par.Add("@Date_Faktor", SqlDbType.VarChar, If(Z_S_Kala.Date_Faktor, ""))
        ' Stock is computed for this item, warehouse, row, invoice date and period, and it is
        ' shown followed by the base unit name.
        lblMojodi.Text = E_Data.Find_Data(Me, "Select dbo.Get_A_Mojody(" & Val(Z_S_Kala.ID) & "," & Val(Z_S_Anbar.ID) & "," & TableCode & ",@Date_Faktor," & Code_F_Dore & ") as mojody", par.Params) & " " & If(Me.cmbVahed.Items.Count > 0, Me.cmbVahed.Items(0).ToString, "")

    End Sub
    '*********************************************************************************************************
    Sub L_Data()
        '-------------------------------------------------------------------------------
        If Not MDL_MVC.E_Data_Select(Me, xCls_Object, TableCode) Then Exit Sub
        '-------------------------------------------------------------------------------
        Try
            ' Fields are filled from the record read by E_Data_Select; if that read fails, the
            ' form keeps its empty state.
            Z_S_Kala.ID = xCls_Object.Code_F_Kala.Value
            Z_S_Anbar.Value = xCls_Object.Code_F_Anbar.Value
            Me.txtSharh.Value = xCls_Object.Sharh_Kala.Value


            Me.txtNUM.Value = Val(xCls_Object.Num_Kala.Value)
            Me.txtZarib.Value = xCls_Object.Zarib_Kala.Value
            Me.Z_Price_Vahed.Value = xCls_Object.Price_Kala.Value
            Me.Z_Price_Takhfif.Value = xCls_Object.Takhfif_Kala.Value
            Me.txt_Takhfif_P.Value = Val(xCls_Object.Takhfif_Kala_P.Value)
            Me.Code_SL_Foroshande.Value = xCls_Object.Code_SL_Foroshande.Value_NotNull


            ' Recording the loaded warehouse prevents the warehouse change handler from treating
            ' it as a new choice.
            Me.Code_AN = Z_S_Anbar.Value
            If GB_Price.Visible Then Call Price_Vahed_Z_Change(Z_Price_Vahed, Nothing)

            ' No unit list means nothing can be matched, so the stored unit is not selected.
            If zVahed Is Nothing Then Exit Sub
            For I = 0 To zVahed.Length - 1
                ' The stored unit code is looked up in zVahed to reselect the unit the row was
                ' saved with; the last match wins.
                If zVahed(I).Code_VH = xCls_Object.Code_F_Vahed.Value Then
                    cmbVahed.SelectedIndex = I
                End If
            Next
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "L_Data_" & Me.Text)
        End Try
Exit_L:
    End Sub
    '*********************************************************************************************************
    Private Function S_Data() As Boolean
        Dim zSqL As String
        ' The base unit always saves a factor of 1, whatever txtZarib shows.
        Dim Num_Zarib As Double = IIf(Me.cmbVahed.SelectedIndex = 0, 1, Val(Me.txtZarib.Text))
        Dim Num_KalaDTL As Double

        Dim Num_mojodi As Int64
        Dim par As RALVELIN.Data.Databank.RALVELIN_ParametrCollection

        Select Case Noe_Faktor
            Case CRM.Z_MVC.Cls_F_Faktor.Enum_Faktor.VAGOZAR
                Num_KalaDTL = Val(txtNUM.Text) * Num_Zarib
        End Select
        ' In barcode mode a new entry is checked against existing rows for the same item;
        ' E_IS_Kala receives Num_mojodi so it can fill it, and whatever that variable holds is
        ' added to the entered quantity.
        If F_Setting.IS_Barcode And TableCode = 0 Then
            TableCode = xCls_Object.E_IS_Kala(Me, Z_S_Kala.Value, Num_mojodi)
        End If
        zSqL = Me.xCls_Object.Data_Save_SQL(TableCode, Nothing)

        par = New RALVELIN.Data.Databank.RALVELIN_ParametrCollection

        par.Add("@STID", SqlDbType.Int, TableCode, False, 0)
        xCls_Object.Code_F_Faktor.Set_Param(par, 1, False)
        xCls_Object.Code_F_Anbar.Set_Param(par, Z_S_Anbar.Value, False)
        xCls_Object.Code_F_Kala.Set_Param(par, Z_S_Kala.ID, False)
        xCls_Object.Sharh_Kala.Set_Param(par, txtSharh.Value, False)
        xCls_Object.Code_F_Vahed.Set_Param(par, zVahed(Me.cmbVahed.SelectedIndex).Code_VH, False)
        ' For a normal entry Num_mojodi stays 0, so only the typed quantity is stored.
        xCls_Object.Num_Kala.Set_Param(par, Num_mojodi + Me.txtNUM.Value, False)
        xCls_Object.Zarib_Kala.Set_Param(par, Num_Zarib, False)

        xCls_Object.Price_Kala.Set_Param(par, Me.Z_Price_Vahed.Value, False)
        xCls_Object.Takhfif_Kala.Set_Param(par, Me.Z_Price_Takhfif.Value, False)
        xCls_Object.Takhfif_Kala_P.Set_Param(par, Me.txt_Takhfif_P.Value, False)
        xCls_Object.Noe_F_Faktor_DTL.Set_Param(par, -1, False)
        ' The seller is the only parameter passed with the nullable flag, so it may stay empty.
        xCls_Object.Code_SL_Foroshande.Set_Param(par, Me.Code_SL_Foroshande.ID_Null, True)


        If E_Data.ExecuteNonquery(Me, zSqL, CommandType.Text, par.Params, True, 0) Then
            lbl_Save.Text = "ذخیره شد : " & txtNUM.Value & " " & Me.cmbVahed.Text & " " & Z_S_Kala.Text
            lbl_Save.Visible = True
            Empty()
            ' Meform is late-bound, so RENMENO is resolved on the parent form at run time.
            Me.Meform.RENMENO()
            Return True
        Else
            Return False
        End If


    End Function

    Private Sub Code_SL_Foroshande_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Code_SL_Foroshande.Load

    End Sub


    Private Sub Empty()
        Me.Z_S_Kala.Clear()
        Me.cmbVahed.Items.Clear()
        Me.txtNUM.Clear()
        Me.txtZarib.Clear()
        Me.lblHorof.Text = ""
        Me.lblMoadel.Text = ""
        Me.lblVahed.Text = ""
        Me.Z_Price_Vahed.Clear()
        Me.Z_Price_Jame.Clear()
        Me.Price_Jame2.Clear()
        Me.txt_Takhfif_P.Clear()
        Me.Code_SL_Foroshande.Clear()
        ' Resetting TableCode means the next save creates a new row instead of updating the last
        ' one.
        TableCode = 0

        ' Leaves a single default entry rather than Nothing, which the Nothing check in L_Data
        ' will not catch.
        ReDim zVahed(0)
        x_Zarib = 0

    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' This handler is also called directly from the barcode path, so it checks the button
        ' state itself.
        If Not Me.CmdSave.Visible Or Not Me.CmdSave.Enabled Then Exit Sub
        If Not Z_S_Anbar.Check_Validate Then Exit Sub
        If Me.Z_S_Kala.Text = Nothing Then
            E_Error.EmptyError(Me.Z_S_Kala, Me.Z_S_Kala.Caption, "")
            Exit Sub
        End If
        If Not Me.txtNUM.Check_Validate(Nothing) Then
            Exit Sub
        End If
        If GB_Price.Visible Then
            If Not Z_Price_Vahed.Check_Validate(Nothing) Then
                Exit Sub
            End If
        End If
        If txtZarib.Enabled Then
            ' Example: factor 12 with tolerance 0.5 accepts values from 11.5 to 12.5.
            If Val(txtZarib.Text) > xZarib + xTolerans Or Val(txtZarib.Text) < xZarib - xTolerans Then
                E_Error.EmptyError(txtZarib, "", "ميزان ضريب متغير وارد شده بيشتر از ميزان تعريف كالا است")
                Exit Sub
            End If
        End If

        ' Val reads the leading number of the stock label, e.g. "50 ...", and compares it with
        ' quantity × factor in base units; 3 × 12 = 36 passes, unless negative stock is allowed,
        ' in which case the check is skipped.
        If Val(lblMojodi.Text) < txtNUM.Z_Val * txtZarib.Z_Val And Not F_Setting.Accept_Mojodi_Manfi Then
            E_Error.EmptyError(txtNUM, "", "موجودی کافی نمی باشد")
            Exit Sub
        End If
        ' The number of rows already in the detail table is capped; reaching Num_Sabt_In_Faktor
        ' blocks the save.
        If Val(E_Data.Find_Data(Me, "Select Count(*) From " & xCls_Object.Z_Name_Table)) >= F_Setting.Num_Sabt_In_Faktor Then
            E_Error.EmptyError(Z_S_Kala, "", "تعداد ثبت بیشتر از حد تعیین شده می باشد")
            Exit Sub
        End If
        If Me.S_Data() Then
            If Z_S_Anbar.Text = "" Then
                Z_S_Anbar.Focus()
            Else
                Z_S_Kala.Focus()
            End If
        End If


    End Sub

    Private Sub Price_Jame_Z_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Price_Jame.Z_KeyPress
        ' This works in the opposite direction, from total to unit price: 32400 / 3 / 12 + 100 = 1000.
        Dim xNum As Double = Val(Me.txtNUM.Text) * Val(txtZarib.Z_Val_Ashar())
        ' A quantity or factor of zero leaves the unit price unchanged, which avoids dividing by
        ' zero.
        If xNum = 0 Then Exit Sub
        Me.Z_Price_Vahed.z_Price = Math.Round(Me.Z_Price_Jame.z_Price / xNum + Me.Z_Price_Takhfif.z_Price)
    End Sub

    Private Sub Price_Vahed_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Price_Vahed.Z_KeyLost
        ' The seller field gets focus only when Sub_Child has entries of that field's type;
        ' otherwise the cursor goes straight to the save button.
        If Val(E_Data.Find_Data(Me, "Select Count(*) From Sub_Child Where Noe_SC=" & Code_SL_Foroshande.Noe_Form)) = 0 Then
            Me.CmdSave.Focus()
        Else
            Code_SL_Foroshande.Focus()
        End If
    End Sub

    Private Sub Z_S_Anbar_Z_KeyLost(sender As Object, e As KeyPressEventArgs) Handles Z_S_Anbar.Z_KeyLost
        Z_S_Kala.Focus()
    End Sub

    Private Sub cmdMojodi_Click(sender As Object, e As EventArgs) Handles cmdMojodi.Click
        ' Shows the per-warehouse stock list for the current item in an information box.
        E_Error.MDL_MsgBox(E_Data.Find_Data(Me, "Select dbo.Get_A_Mojody_List(" & Val(Z_S_Kala.ID) & "," & Val(Z_S_Anbar.ID) & ") as mojody") & " ", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Information, "موجودی کالا", RALVELIN.Error.RALVELIN_Error.Noe_Button.OK)
    End Sub

    Private Sub Code_SL_Foroshande_Z_KeyLost(sender As Object, e As KeyPressEventArgs) Handles Code_SL_Foroshande.Z_KeyLost
        CmdSave.Focus()
    End Sub
End Class
