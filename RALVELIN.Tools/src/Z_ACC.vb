''' <summary>
''' Accounting-account box: the account code (as the accounting program writes it, left to right)
''' and its name, read through the database function Name_Function (e.g. dbo.H_Name_Hesab).
''' </summary>
Public Class Z_ACC
    Inherits UserControl

    Private ReadOnly Parts As New Lookup_Parts(Me, 150, False)

    ''' <summary>Scalar function giving an account's name from its code.</summary>
    Public Property Name_Function As String
    ''' <summary>The accounting period the code belongs to (the function reads its own period).</summary>
    Public Property Code_Dore As String

    Public Sub New()
        AddHandler Parts.txt_Code.Leave, Sub(s, e) Find_Name()
        AddHandler Parts.txt_Code.KeyPress, Sub(s, e)
                                                If e.KeyChar = ChrW(Keys.Return) Then Find_Name() : Enter_Key(Me, e, True)
                                            End Sub
    End Sub

    Public Property Caption As String
        Get
            Return Parts.lbl_Caption.Text
        End Get
        Set(ByVal value As String)
            Parts.lbl_Caption.Text = value
        End Set
    End Property

    ''' <summary>The account code; setting it shows the account's name.</summary>
    Public Property ID As String
        Get
            Return Parts.txt_Code.Text
        End Get
        Set(ByVal value As String)
            Parts.txt_Code.Text = If(value, "")
            Find_Name()
        End Set
    End Property

    Private Sub Find_Name()
        Parts.txt_Name.Text = ""
        If Parts.txt_Code.Text.Trim = "" OrElse Name_Function = Nothing Then Return
        Dim Params As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Params.Add("@Code", SqlDbType.VarChar, Parts.txt_Code.Text.Trim)
        Dim Dt As DataTable = Open_Table(Me, "Select " & Name_Function & "(@Code)", Params)
        If Dt IsNot Nothing AndAlso Dt.Rows.Count > 0 Then Parts.txt_Name.Text = Dt.Rows(0)(0).ToString
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Find_Name()
    End Sub
End Class
