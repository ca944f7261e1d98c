''' <summary>
''' A lookup control built on the base Z_SH, tied to one kind of record through Noe_Form. Setting
''' Noe_Form fills the inherited Name_Code, Name_Name and Name_Table for six of the kinds. When the
''' base raises Z_Click, the handler opens the matching form through Mdls_Amval.MDL_Form_RENMENO and
''' returns its code to the base.
''' </summary>
Public Class Z_SH
    Inherits RALVELIN.Tools.Z_SH

    ''' <summary>
    ''' Values are explicit and skip 12–14 and 21–29, so renumbering changes what MDL_Form_RENMENO
    ''' receives.
    ''' </summary>
    Public Enum Noe_RENMENO
        User_Setting = 1
        ST_Taghvim = 2
        T_Dore = 3
        T_Forosh = 4
        T_Ravesh = 5
        T_Personel = 6
        T_Kala = 7
        T_Hesab = 8
        T_Anbar = 9
        T_Shobe = 10
        T_Amval = 11

        A_Faktor = 15
        A_Tahvil = 16
        A_Enteghal = 17
        A_Tamir = 18
        A_Afzayesh = 19
        A_Forosh = 20

        A_Estehlak = 30
        A_Zayeat = 31
    End Enum
    ''' <summary>
    ''' Starts at zero, which matches no member, until Noe_Form is set.
    ''' </summary>
    Private xNoe_Form As Noe_RENMENO

    Public Sub New()
        MyBase.New()
    End Sub

    Private Sub Z_Click_RENMENO(Sender As RALVELIN.Tools.Z_SH, ByRef xCode As Long) Handles MyBase.Z_Click

        ' The sender is cast to Control to reach its hosting form, and the result is written back
        ' through the ByRef xCode.
        xCode = Mdls_Amval.MDL_Form_RENMENO(CType(Sender, Control).FindForm, Noe_Form, True, False, Sender.SQL)
    End Sub

    Public Property Noe_Form As Noe_RENMENO
        Get
            Return xNoe_Form
        End Get
        Set(value As Noe_RENMENO)
            ' Kinds without a Case keep the previous column and table names.
            Select Case value
                Case Z_SH.Noe_RENMENO.User_Setting
                    Name_Code = "Code_User"
                    Name_Name = "Name_User"
                    Name_Table = "User_Setting"
                Case Z_SH.Noe_RENMENO.T_Shobe
                    Name_Code = "Code_Shobe"
                    Name_Name = "Name_Shobe"
                    Name_Table = "AT_Shobe"
                Case Z_SH.Noe_RENMENO.T_Anbar
                    Name_Code = "Code_Anbar"
                    Name_Name = "Name_Anbar"
                    Name_Table = "AT_Anbar"
                Case Z_SH.Noe_RENMENO.T_Personel
                    Name_Code = "Code_Personel"
                    Name_Name = "Name_Personel"
                    Name_Table = "AT_Personel"
                Case Z_SH.Noe_RENMENO.T_Forosh
                    Name_Code = "Code_Forosh"
                    Name_Name = "Name_Forosh"
                    Name_Table = "AT_Forosh"
                Case Z_SH.Noe_RENMENO.T_Amval
                    Name_Code = "Code_Amval"
                    Name_Name = "Name_Amval"
                    Name_Table = "AT_Amval"
            End Select
            xNoe_Form = value
        End Set
    End Property
End Class
