Imports RALVELIN.Tools
Imports Xunit

' The Tools controls read the shared Tools globals (Mdl_Public, handed over by Set_New): these tests
' run alone.
<CollectionDefinition("Tools", DisableParallelization:=True)>
Public Class ToolsCollection
End Class

''' <summary>The rules the forms rest on: text box kinds and required fields, Persian dates, amounts, lookups by code.</summary>
<Collection("Tools")>
Public Class ToolsTests
    Implements IDisposable

    Private ReadOnly Old_Answer As MsgBoxResult = RALVELIN.Error.RALVELIN_Error.Answer

    ''' <summary>A text box whose typed keys the test can hand over.</summary>
    Private Class Key_Box
        Inherits Textbox
        Public Function Key(ByVal C As Char) As KeyPressEventArgs
            Dim E As New KeyPressEventArgs(C)
            OnKeyPress(E)
            Return E
        End Function
    End Class

    Public Sub New()
        ' The "empty field" message is answered without a screen.
        RALVELIN.Error.RALVELIN_Error.Answer = MsgBoxResult.Ok
        Dim E_Public As New RALVELIN.Public.Poblic(Color.White, Color.Gray)
        Mdl_Public.E_Error = New RALVELIN.Error.RALVELIN_Error(E_Public, IO.Path.GetTempPath())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RALVELIN.Error.RALVELIN_Error.Answer = Old_Answer
    End Sub

    <Fact>
    Public Sub Textbox_Number_Kinds_Take_Digits_Only()
        Dim T As New Key_Box With {.IS_Number = Textbox.Noe_Text.Number}
        Assert.True(T.Key("a"c).Handled)
        ' A Persian digit is typed as its Latin one.
        Dim E As KeyPressEventArgs = T.Key("۵"c)
        Assert.False(E.Handled)
        Assert.Equal("5"c, E.KeyChar)
        T.Text = "۱۲۰"
        Assert.Equal(120.0, T.Z_Val)
        Assert.Equal(120.0, CDbl(T.Value))

        ' A decimal number takes one point; a text box takes anything and gives its text.
        Dim D As New Key_Box With {.IS_Number = Textbox.Noe_Text.IS_Number_Ashar, .Text = "12"}
        Assert.False(D.Key("."c).Handled)
        D.Text = "12.5"
        Assert.True(D.Key("."c).Handled)
        Assert.Equal(12.5D, D.Z_Val_Ashar)
        Dim S As New Key_Box With {.IS_Number = Textbox.Noe_Text.Text, .Text = "0912"}
        Assert.False(S.Key("a"c).Handled)
        Assert.Equal("0912", CStr(S.Value))
    End Sub

    <Fact>
    Public Sub Textbox_Required_Field_Refuses_Empty_Text()
        Dim T As New Textbox With {.IS_Validate = True, .Text = "   "}
        Assert.False(T.Check_Validate("نام"))
        T.Text = "علی"
        Assert.True(T.Check_Validate(Nothing))
        ' A box that is not required passes empty.
        Assert.True(New Textbox With {.IS_Validate = False}.Check_Validate())
    End Sub

    <Fact>
    Public Sub Z_Date_Takes_A_Persian_Date_And_Refuses_One_The_Calendar_Lacks()
        Dim Z As New Z_Date
        Z.Value = "1399/1/5"
        Assert.Equal("1399/01/05", Z.Value)
        Z.Text = "13990215"
        Assert.Equal("1399/02/15", Z.Value)
        ' 1399 is a leap year, 1400 is not: 1400/12/30 is refused and the box keeps its date.
        Z.Value = "1399/12/30"
        Assert.Equal("1399/12/30", Z.Value)
        Z.Value = "1400/12/30"
        Assert.Equal("1399/12/30", Z.Value)
        Z.Value = "1399/13/01"
        Assert.Equal("1399/12/30", Z.Value)
        Z.Text = "1399/07/31"
        Assert.Equal("", Z.Value)

        ' A yearly date (an occasion) keeps "0000" for its year and checks the month's length.
        Dim Y As New Z_Date With {.z_IS_No_Sale = False}
        Y.Value = "0000/05/17"
        Assert.Equal("0000/05/17", Y.Value)
        Y.Value = "0000/07/31"
        Assert.Equal("0000/05/17", Y.Value)
    End Sub

    <Fact>
    Public Sub Z_Price_Writes_Separators_And_Reads_The_Amount()
        Dim P As New Z_Price
        P.z_Price = 1250000
        Assert.Equal("1,250,000", P.Text)
        P.Text = "2500"
        Assert.Equal("2,500", P.Text)
        Assert.Equal(2500.0, P.Value)
        ' Zero passes unless the caller refuses it; an empty box never passes.
        P.Value = 0
        Assert.True(P.Check_Validate())
        Assert.False(P.Check_Validate(Nothing, True))
        P.Clear()
        Assert.False(P.Check_Validate())
    End Sub

    <Fact>
    Public Sub Z_Select_Finds_The_Row_By_Its_Code()
        Dim E_Public As New RALVELIN.Public.Poblic(Color.White, Color.Gray)
        Dim E_Error As New RALVELIN.Error.RALVELIN_Error(E_Public, IO.Path.GetTempPath())
        Dim E_Data As New RALVELIN.Data.Databank("RALVELIN_CRM", "crm", "secret", E_Public, E_Error)
        E_Data.db_ServerName = "127.0.0.1"
        Assert.True(E_Data.Database_Open("RALVELIN_CRM", "", "", True))
        Dim Tools As New Set_New(E_Data, E_Public, E_Error, New RALVELIN.Public.User)
        Try
            E_Data.Sql_Command(Nothing, "Delete From C_City Where Code_C_City In (9901, 9902)")
            E_Data.Sql_Command(Nothing, "Insert Into C_City (Code_C_City, Name_C_City) Values (9901, N'تهران'), (9902, N'شیراز')")
            Dim Z As New Z_Select With {.Name_Table = "C_City", .SQL_Select = "Code_C_City as [كد], Name_C_City as [عنوان]", .Caption = "شهر"}
            Z.ID = 9902
            Assert.Equal("شیراز", Z.Text)
            Assert.Equal(9902L, Z.Value)
            Assert.True(Z.Check_Validate())
            ' A filter narrows the rows: the code of a row it leaves out finds nothing.
            Z.SQL_Filter = "Code_C_City <> 9902"
            Z.ID = 9902
            Assert.Equal("", Z.Text)
            Assert.Equal(DBNull.Value, Z.ID_Null)
            Assert.False(Z.Check_Validate())
        Finally
            E_Data.Sql_Command(Nothing, "Delete From C_City Where Code_C_City In (9901, 9902)")
            E_Data.Con.Close()
        End Try
    End Sub
End Class
