Imports RALVELIN.Public
Imports Xunit

' The parts keep their globals in shared fields (Tools' Mdl_Public, the error box's Answer): test classes run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The core rules of RALVELIN.Public: the Persian calendar, the string cipher and form permissions.</summary>
Public Class CoreTests
    Private ReadOnly D As New _Date

    <Fact>
    Public Sub Date_Converts_Both_Ways_Across_Year_And_Leap_Day()
        ' 1399 is a leap year: its Esfand has 30 days, and 1400/01/01 (Nowruz) is 2021-03-21.
        Assert.Equal("1399/12/30", D.Mdl_Date_Load(New Date(2021, 3, 20)))
        Assert.Equal("1400/01/01", D.Mdl_Date_Load(New Date(2021, 3, 21)))
        Assert.Equal(New Date(2021, 3, 20), D.Mdl_Date_To_Miladi("1399/12/30"))
        Assert.Equal(New Date(2021, 3, 21, 8, 30, 0), D.Mdl_Date_To_Miladi("1400/01/01", "08:30"))
        ' 1400 is not a leap year, so 1400/12/30 does not exist.
        Assert.Equal(Nothing, D.Mdl_Date_To_Miladi("1400/12/30"))
    End Sub

    <Fact>
    Public Sub Date_Adds_Days_And_Months_Over_Boundaries()
        Assert.Equal("1399/07/01", D.Mdl_Date_Add("1399/06/31", 1))
        Assert.Equal("1400/01/01", D.Mdl_Date_Add("1399/12/30", 1))
        Assert.Equal("1401/01/01", D.Mdl_Date_Add("1400/12/29", 1))
        Assert.Equal("1399/12/28", D.Mdl_Date_Add("1400/01/01", -3))
        ' A day past the end of the next month falls on that month's last day.
        Assert.Equal("1399/07/30", D.Mdl_Date_Add_Mah("1399/06/31", 1))
        Assert.Equal("1400/12/29", D.Mdl_Date_Add_Mah("1399/12/30", 12))
    End Sub

    <Fact>
    Public Sub Encrypt_Round_Trips_And_Wrong_Key_Is_Refused()
        Dim P As New Poblic(Color.White, Color.Gray)
        Dim Enc As String = P.Mdl_EncryptStr("کلمه عبور 123", "Log_Setting.RALVELIN")
        Assert.NotEqual("کلمه عبور 123", Enc)
        ' Logins compare stored ciphertext, so the same text and key always give the same result.
        Assert.Equal(Enc, P.Mdl_EncryptStr("کلمه عبور 123", "Log_Setting.RALVELIN"))
        Assert.Equal("کلمه عبور 123", P.Mdl_DecryptStr(Enc, "Log_Setting.RALVELIN"))
        Assert.NotEqual("کلمه عبور 123", P.Mdl_DecryptStr(Enc, "Other key"))
    End Sub

    <Fact>
    Public Sub Form_Permission_Allows_Granted_And_Refuses_Others()
        Dim U As New User
        U.Short_z_Obj(5).zID_Sc = 5 : U.Short_z_Obj(5).zName = "frm_C_Contact" : U.Short_z_Obj(5).zCaption = "تعریف مخاطبین"
        U.Short_z_Obj(453).zID_Sc = 453 : U.Short_z_Obj(453).zName = "User_Delete" : U.Short_z_Obj(453).zCaption = "حذف"
        U.SC_ZObU = Split("1 5 12", " ")
        Assert.True(U.Mdl_User_FormS("frm_C_Contact", False))
        Assert.False(U.Mdl_User_FormS("User_Delete", False))
    End Sub
End Class
