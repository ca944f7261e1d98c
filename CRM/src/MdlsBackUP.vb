''' <summary>
''' Loads backup settings from the first S_Setting row into E_Back and exposes some of them as
''' read-only properties. The loader returns False when the query fails or the table has no rows,
''' leaving E_Back untouched.
''' </summary>
Module MdlsBackUP

    Public Function MDL_Back_UP_Setting() As Boolean
        Dim DT As New DataTable

        If Not E_Data.Open_Data(frm_ST_Load, DT, "Select * from S_Setting ", True) Then Return False

        With DT
            If .Rows.Count = 0 Then Return False

            ' Only the first row is read, and any further rows are ignored.
            E_Back.Back_UP_Dir = .Rows(0)("Back_Dir").ToString
            ' CBool throws on a DBNull flag column.
            E_Back.Back_UP_Auto = CBool(.Rows(0)("Back_Auto"))
            E_Back.Back_Client = CBool(.Rows(0)("Back_Client"))
            E_Back.Back_UP_Enc = CBool(.Rows(0)("Back_Enc"))
            ' The stored password is decrypted with Encript_Back before E_Back keeps it.
            E_Back.Back_UP_Pass = E_Public.Mdl_DecryptStr(.Rows(0)("Back_Pass").ToString, Encript_Back)
        End With

        Return True


    End Function

    ' The backup screens read the settings MDL_Back_UP_Setting put into E_Back.
    Public ReadOnly Property Back_UP_Dir As String
        Get
            Return E_Back.Back_UP_Dir
        End Get
    End Property
    Public ReadOnly Property Back_UP_Sub As Boolean
        Get
            Return E_Back.Back_UP_Sub
        End Get
    End Property
    Public ReadOnly Property Back_UP_Enc As Boolean
        Get
            Return E_Back.Back_UP_Enc
        End Get
    End Property
    Public ReadOnly Property Back_Client As Boolean
        Get
            Return E_Back.Back_Client
        End Get
    End Property

End Module
