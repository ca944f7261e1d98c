Imports RALVELIN.Data.Databank
Imports RALVELIN.EMVC

''' <summary>
''' A contact (Cls_Contacts, C_Contacts): title, name, company, birth date, phones, e-mail,
''' address (Z_ADD: the ST_ADD node, details, plate, unit and place on the map), lists (city, degree,
''' job, grade, first contact, relation), price tier, credit, national code, referrer and notes. Saving
''' warns of another contact with the same mobile (Cls_Contacts.Check_Mobile). Only the columns on the
''' form are written, so an edit keeps the others (picture, stars ...).
''' </summary>
Public Class frm_C_Contacts
    Private TableCode As Long
    Private xCls_Object As New Cls_Contacts

    Public Sub New(Optional ByVal TableCode As Long = 0)
        Me.TableCode = TableCode
        InitializeComponent()
        Me.Text = xCls_Object.Z_Caption
        Date_Tavalod.Reset()
        Noe_Price.SelectedIndex = 0
    End Sub

    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Z_User_Combo1.z_Load()
        If TableCode > 0 Then
            L_Data()
        Else
            Code_Contacts.Value = E_Data_Max(Me, xCls_Object)
        End If
    End Sub

    Private Sub cmdProfile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdProfile.Click
        If TableCode > 0 Then Contact_Profile(Me, TableCode)
    End Sub

    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSave.Click
        If Not Name_Contacts.Check_Validate(Label_Name.Text) Then Exit Sub
        If Not xCls_Object.Check_Mobile(Me, Code_Contacts.Value, Mobile.Text.Trim) Then Exit Sub
        If S_Data() Then Me.DialogResult = DialogResult.Yes
    End Sub

    Sub L_Data()
        If Not E_Data_Select(Me, xCls_Object, TableCode) Then Exit Sub
        Try
            With xCls_Object
                CmdSave.Visible = Z_User_Combo1.L_Data(.Code_Shobe.Value, .Level_U.Value)
                Code_Contacts.Value = TableCode
                Onvan.Value = .Onvan.Value
                Name_Contacts.Value = .Name_Contacts.Value
                Fame_Contacts.Value = .Fame_Contacts.Value
                Name_Company.Value = .Name_Company.Value
                Date_Tavalod.Value = E_Public.Null_Load(.Date_Tavalod.Value)
                Mobile.Value = .Mobile.Value
                Tel1.Value = .Tel1.Value
                Tel2.Value = .Tel2.Value
                Email_Contacts.Value = .Email_Contacts.Value
                Z_ADD1.Value = .ADD_Contacts.Value
                Z_ADD1.ADD_Desc = .ADD_Dtl_Contacts.Value
                Z_ADD1.ADD_Pelak = Val(E_Public.Null_Load(.ADD_Pelak_Contacts.Value))
                Z_ADD1.ADD_Vahed = Val(E_Public.Null_Load(.ADD_Vahed_Contacts.Value))
                Z_ADD1.L_Data(.Location_Contacts.Value)
                Code_SL_City.Value = .Code_SL_City.Value_NotNull
                Code_SL_Madrak.Value = .Code_SL_Madrak.Value_NotNull
                Code_SL_Jop.Value = .Code_SL_Jop.Value_NotNull
                Code_SL_Grade.Value = .Code_SL_Grade.Value_NotNull
                Code_SL_First_C.Value = .Code_SL_First_C.Value_NotNull
                Code_SL_Tamas_C.Value = .Code_SL_Tamas_C.Value_NotNull
                Noe_Price.Value = .Noe_Price.Value
                Price_Etebar.Value = .Price_Etebar.Value_NotNull
                Code_Meli.Value = .Code_Meli.Value
                Code_Contacts_Moaref.Value = .Code_Contacts_Moaref.Value_NotNull
                Matn_Contacts.Value = .Matn_Contacts.Value
            End With
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "L_Data_" & Me.Text)
        End Try
    End Sub

    Private Function S_Data() As Boolean
        Dim P As New RALVELIN_ParametrCollection
        P.Add("@STID", SqlDbType.Int, TableCode, False, 0)
        Dim SQL As String
        With xCls_Object
            SQL = .Data_Save_SQL(TableCode, {.Code_Contacts, .Onvan, .Name_Contacts, .Fame_Contacts, .Name_Company, .Date_Tavalod, .Mobile, .Tel1, .Tel2,
                                            .Email_Contacts, .ADD_Contacts, .ADD_Dtl_Contacts, .ADD_Pelak_Contacts, .ADD_Vahed_Contacts, .Location_Contacts, .Code_SL_City, .Code_SL_Madrak, .Code_SL_Jop, .Code_SL_Grade, .Code_SL_First_C,
                                            .Code_SL_Tamas_C, .Noe_Price, .Price_Etebar, .Code_Meli, .Code_Contacts_Moaref, .Matn_Contacts, .Status,
                                            .Level_U, .Code_User, .Code_Shobe, .Date_Update, .Save_Setting})
            .Code_Contacts.Set_Param(P, Code_Contacts.Value)
            .Onvan.Set_Param(P, Onvan.Value)
            .Name_Contacts.Set_Param(P, Name_Contacts.Value)
            .Fame_Contacts.Set_Param(P, Fame_Contacts.Value)
            .Name_Company.Set_Param(P, Name_Company.Value)
            .Date_Tavalod.Set_Param(P, Date_Tavalod.Value)
            .Mobile.Set_Param(P, Mobile.Text.Trim)
            .Tel1.Set_Param(P, Tel1.Value)
            .Tel2.Set_Param(P, Tel2.Value)
            .Email_Contacts.Set_Param(P, Email_Contacts.Value)
            .ADD_Contacts.Set_Param(P, Z_ADD1.Value, Z_ADD1.Value = 0)
            .ADD_Dtl_Contacts.Set_Param(P, Z_ADD1.ADD_Desc)
            .ADD_Pelak_Contacts.Set_Param(P, Z_ADD1.ADD_Pelak)
            .ADD_Vahed_Contacts.Set_Param(P, Z_ADD1.ADD_Vahed)
            Z_ADD1.Save_Location(P, "@Location_Contacts")
            .Code_SL_City.Set_Param(P, Code_SL_City.Value, Code_SL_City.Value = 0)
            .Code_SL_Madrak.Set_Param(P, Code_SL_Madrak.Value, Code_SL_Madrak.Value = 0)
            .Code_SL_Jop.Set_Param(P, Code_SL_Jop.Value, Code_SL_Jop.Value = 0)
            .Code_SL_Grade.Set_Param(P, Code_SL_Grade.Value, Code_SL_Grade.Value = 0)
            .Code_SL_First_C.Set_Param(P, Code_SL_First_C.Value, Code_SL_First_C.Value = 0)
            .Code_SL_Tamas_C.Set_Param(P, Code_SL_Tamas_C.Value, Code_SL_Tamas_C.Value = 0)
            .Noe_Price.Set_Param(P, Math.Max(0, Noe_Price.SelectedIndex))
            .Price_Etebar.Set_Param(P, Price_Etebar.Z_Val)
            .Code_Meli.Set_Param(P, Code_Meli.Text.Trim)
            .Code_Contacts_Moaref.Set_Param(P, Code_Contacts_Moaref.Value, Code_Contacts_Moaref.Value = 0)
            .Matn_Contacts.Set_Param(P, Matn_Contacts.Value)
            .Status.Set_Param(P, 1)
        End With
        Z_User_Combo1.S_Data(P, "@Code_User", False)
        If Not E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, P.Params, True) Then Return False
        TableCode = Code_Contacts.Value
        Return True
    End Function
End Class
