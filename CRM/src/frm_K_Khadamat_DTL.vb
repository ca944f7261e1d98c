' Handles one detail line of a service document: an item, quantity, unit price, discount and
' seller, written through SQL that xCls_Object builds for the table name passed to the
' constructor. Load reads the stored row only when TableCode is positive. Otherwise the form
' starts blank, and choosing an item fills in a default price from the contact's price type. The
' price controls update each other through change handlers that share the quantity field. A
' successful save clears the fields, sets TableCode to 0 and calls back into the owner form, so
' the form then behaves as it does for a new line.
Imports RALVELIN.Data
Public Class frm_K_Khadamat_DTL
    Dim xCls_Object As New Cls_K_Khadamat_DTL
    Dim xCls_F_Kala As New Z_MVC.Cls_K_Kala
    Dim xCls_Contacts As Cls_Contacts
    Dim TableCode As Long
    Private Meform As Object
    Private cCode_Contacts As Long
    ''' <summary>
    ''' TableCode is the key of the row being edited, and 0 marks a new line. cCode_Contacts filters
    ''' the last-price lookup.
    ''' </summary>
    Public Sub New(ByVal Meform As System.Windows.Forms.Form, ByVal xCls_Contacts As Cls_Contacts, ByVal TableCode As Long, ByVal TMP_DTL As String, ByVal cCode_F As Long, ByVal cDate_F As String, ByVal Code_F_Dore As Long, ByVal cCode_Contacts As Long)
        Me.Meform = Meform
        Me.TableCode = TableCode
        Me.xCls_Contacts = xCls_Contacts
        xCls_Object.Z_Name_Table = TMP_DTL
        Me.cCode_Contacts = cCode_Contacts
        InitializeComponent()
    End Sub
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblHorof.Text = Nothing
        lblVahed.Text = Nothing
        If TableCode > 0 Then
            L_Data()
        End If
        ' Focus is set from a timer because a control cannot take focus reliably while the form is
        ' still loading and not yet shown.
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is switched off first so that the focus change runs only once.
        Timer1.Enabled = False
        Code_K_Kala.Focus()

    End Sub

    Private Sub txt_Takhfif_P_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Takhfif_P.TextChanged
        ' The percentage is turned into an amount per unit. For example, a unit price of 200000 at
        ' 10 gives a discount of 20000.
        Z_Price_Takhfif.Value = Z_Price_Vahed.Value * txt_Takhfif_P.Value / 100
    End Sub
    Private Sub Price_Vahed_Z_Change(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Z_Price_Vahed.Z_Change, Z_Price_Takhfif.Z_Change
        Dim Name_Object As String = Sender.name
        If Name_Object = Z_Price_Vahed.Name Then
            lblHorof.Text = Z_Price_Vahed.z_Horof
        End If
        ' Totals are recomputed only while Z_Price_Jame has a white background; otherwise only the
        ' words label changes. For example, 200000 minus 20000 gives 180000 per unit, and a
        ' quantity of 3 gives 540000.
        If Z_Price_Jame.BackColor = System.Drawing.Color.White Then
            Z_Price_Kala.Value = (Z_Price_Vahed.Value - Z_Price_Takhfif.Value)
            Z_Price_Jame.Value = Z_Price_Kala.Value * Val(txtNUM.Value)
        End If

    End Sub

    Private Sub txtNUM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNUM.TextChanged
        ' A quantity change reuses the price handler, passing the unit-price control as sender, so
        ' the words label and the totals refresh together.
        If GB_Price.Visible = True Then
            Price_Vahed_Z_Change(Z_Price_Vahed, e)
        End If


    End Sub

    Private Sub Z_S_Kala_Z_Change(ByVal sender As Object) Handles Code_K_Kala.Z_Change
        ' An empty item box exits before any lookup, so clearing the field leaves the prices
        ' unchanged.
        Dim xTemp As Boolean = (Code_K_Kala.Text = "")

        If xTemp = True Then
            Exit Sub
        End If

        If MDL_MVC.E_Data_Select(Me, xCls_F_Kala, Code_K_Kala.ID) = False Then Exit Sub

        Try
            If TableCode = 0 Then
                ' Noe_Price 0 or 3 takes the item's first price, 1 takes the second, 2 takes the
                ' third, and any other value gives 0. Edited lines keep the price loaded from
                ' their row.
                Select Case xCls_Contacts.Noe_Price.Value
                    Case 0, 3
                        Z_Price_Vahed.Value = xCls_F_Kala.Price_K_Kala_1.Value

                    Case 1
                        Z_Price_Vahed.Value = xCls_F_Kala.Price_K_Kala_2.Value
                    Case 2
                        Z_Price_Vahed.Value = xCls_F_Kala.Price_K_Kala_3.Value
                    Case Else
                        Z_Price_Vahed.Value = 0

                End Select

            End If
            ' The last price this contact paid for this service, shown for both new and edited lines.
            Dim Pa As New Databank.RALVELIN_ParametrCollection
            Pa.Add("@Code_Contacts", SqlDbType.Int, cCode_Contacts)
            Pa.Add("@Code_K_Kala", SqlDbType.Int, Code_K_Kala.Value)
            lbl_LastPrice.Text = E_Public.Mdl_Price_Format(E_Data.Find_Data(Me, "Select Top 1 D.Price_Kala From K_Khadamat K Inner Join K_Khadamat_DTL D On K.Code_K_Khadamat = D.Code_K_Khadamat Where K.Code_Contacts = @Code_Contacts And D.Code_K_Kala = @Code_K_Kala Order By K.Date_K_Khadamat Desc, K.Code_K_Khadamat Desc", Pa.Params))

        Catch ex As Exception

            E_Error.Error_Box(ex, Me, , "L_Kala_" & Me.Text)
        End Try
    End Sub

    Sub L_Data()
        If E_Data_Select(Me, xCls_Object, TableCode) = False Then Exit Sub
        Try
            Code_K_Kala.ID = xCls_Object.Code_K_Kala.Value
            txtSharh.Value = xCls_Object.Sharh_Kala.Value
            txtNUM.Value = Val(xCls_Object.Num_Kala.Value)
            Z_Price_Vahed.Value = xCls_Object.Price_Kala.Value
            Z_Price_Takhfif.Value = xCls_Object.Takhfif_Kala.Value
            txt_Takhfif_P.Value = Val(xCls_Object.Takhfif_Kala_P.Value)
            Code_SL_Foroshande.Value = xCls_Object.Code_SL_Foroshande.Value_NotNull
            ' The stored row holds the unit price and discount but not the totals, so the totals
            ' are recomputed here.
            If GB_Price.Visible = True Then
                Price_Vahed_Z_Change(Z_Price_Vahed, Nothing)
            End If

        Catch ex As Exception

            E_Error.Error_Box(ex, Me, , "L_Data_" & Me.Text)
        End Try

    End Sub
    Private Function S_Data() As Boolean
        Dim CMD As String = xCls_Object.Data_Save_SQL(TableCode, Nothing)
        Dim MyParams As New Databank.RALVELIN_ParametrCollection
        ' The row key goes in as @STID. Each column then adds its own parameter, read from the
        ' matching control.
        MyParams.Add("@STID", SqlDbType.Int, TableCode, False, 0)
        xCls_Object.Code_K_Khadamat.Set_Param(MyParams, 1, False)
        xCls_Object.Code_K_Kala.Set_Param(MyParams, Code_K_Kala.Value, False)
        xCls_Object.Sharh_Kala.Set_Param(MyParams, txtSharh.Value, False)
        xCls_Object.Num_Kala.Set_Param(MyParams, txtNUM.Value, False)
        xCls_Object.Price_Kala.Set_Param(MyParams, Z_Price_Vahed.Value, False)
        xCls_Object.Takhfif_Kala.Set_Param(MyParams, Z_Price_Takhfif.Value, False)
        xCls_Object.Takhfif_Kala_P.Set_Param(MyParams, txt_Takhfif_P.Value, False)
        xCls_Object.Code_SL_Foroshande.Set_Param(MyParams, Code_SL_Foroshande.Value, True)
        ' On failure the method returns False before clearing, so the entered values stay on
        ' screen for correction.
        If Not E_Data.ExecuteNonquery(Me, CMD, CommandType.Text, MyParams.Params, True, 0) Then Return False

        lbl_Save.Text = "ذخیره شد : " & txtNUM.Value & " " & Code_K_Kala.Text
        lbl_Save.Visible = True
        Empty()
        ' Meform is late-bound, so the caller must expose RENMENO or this fails at run time.
        Meform.RENMENO()
        Return True
    End Function
    ''' <summary>
    ''' The description, discount amount and seller are not cleared, so they carry over to the next
    ''' line. Setting TableCode to 0 turns off the edit-only behaviour.
    ''' </summary>
    Private Sub Empty()
        Code_K_Kala.Clear()
        txtNUM.Clear()
        lblHorof.Text = ""
        lblVahed.Text = ""
        Z_Price_Vahed.Clear()
        Z_Price_Jame.Clear()
        Z_Price_Kala.Clear()
        txt_Takhfif_P.Clear()
        TableCode = 0

    End Sub
    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' This Sub can be called directly as well as from the click, so it checks the button's
        ' state itself.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then
            Exit Sub
        End If
        ' Item, quantity and unit price are checked in that order, and the first failure stops the
        ' save.
        If Not Code_K_Kala.Check_Validate Then Exit Sub
        If Not txtNUM.Check_Validate(Nothing) Then Exit Sub

        If Not Z_Price_Vahed.Check_Validate(Nothing) Then Exit Sub
        If S_Data() Then
            Code_K_Kala.Focus()
        End If
    End Sub

    Private Sub Price_Jame_Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Price_Jame.Z_KeyPress
        ' A zero or non-numeric quantity exits, which avoids dividing by zero. A total of 1000
        ' with a quantity of 3 sets the unit price to 333.
        If Val(txtNUM.Text) = 0 Then Exit Sub
        Z_Price_Vahed.z_Price = Math.Round(Z_Price_Jame.z_Price / Val(txtNUM.Text))
    End Sub
    Private Sub Price_Vahed_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Price_Vahed.Z_KeyLost
        ' When no Sub_Child rows match the seller control's Noe_Form, focus skips the seller field
        ' and goes straight to Save.
        If Val(E_Data.Find_Data(Me, "Select Count(*) From Sub_Child Where Noe_SC=" & Code_SL_Foroshande.Noe_Form)) = 0 Then
            CmdSave.Focus()
        Else
            Code_SL_Foroshande.Focus()
        End If
    End Sub

End Class
