''' <summary>
''' Code-and-name box over a table: the code is typed (or chosen with the "..." button) and the name
''' is read from Name_Table, where Name_Code equals the code and SQL (and SQL_Shobe) add their
''' conditions. The button raises Z_Click, whose handler (the program's wrapper) gives the chosen
''' code back; with no handler the rows of the table are listed to choose from.
''' </summary>
Public Class Z_SH
    Inherits UserControl

    ''' <summary>Lists the programs' wrappers open for Z_Click; the base keeps the value for them.</summary>
    Public Enum Noe_RENMENO
        zn_ST_User = 1
        T_Personel = 6
        T_Amval = 11
    End Enum
    ''' <summary>IS_Number: the code is a number; any other value compares it as text.</summary>
    Public Enum Noe_Code
        IS_Number = 0
    End Enum

    Private ReadOnly Parts As New Lookup_Parts(Me, 80, True)
    Private xID As String = ""
    Private xLoad_Pending As Boolean

    Public Event Z_Change(ByVal sender As Object)
    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As KeyPressEventArgs)
    Public Event Z_Click(ByVal Sender As Z_SH, ByRef xCode As Long)

    Public Property Name_Code As String
    ''' <summary>Column (or expression) shown as the name.</summary>
    Public Property Name_Name As String
    Public Property Name_Table As String
    ''' <summary>Extra condition, starting with AND, for the lookup and the list.</summary>
    Public Property SQL As String
    ''' <summary>Branch condition, starting with AND, added after SQL.</summary>
    Public Property SQL_Shobe As String
    Public Property NoeCode As Noe_Code = Noe_Code.IS_Number
    Public Property Noe_Form As Noe_RENMENO
    Public Property IS_NextFocus As Boolean
    ''' <summary>Setting the same code again looks it up again and raises Z_Change.</summary>
    Public Property IS_Tekrar As Boolean

    Public Sub New()
        AddHandler Parts.txt_Code.KeyPress, AddressOf Code_KeyPress
        AddHandler Parts.txt_Code.Leave, Sub(s, e) If Parts.txt_Code.Text <> xID Then ID = Parts.txt_Code.Text
        AddHandler Parts.cmd_Select.Click, AddressOf Select_Click
    End Sub

    Public Property Caption As String
        Get
            Return Parts.lbl_Caption.Text
        End Get
        Set(ByVal value As String)
            Parts.lbl_Caption.Text = value
        End Set
    End Property

    ''' <summary>The code. Setting it looks up the name and raises Z_Change.</summary>
    Public Property ID As Object
        Get
            Return xID
        End Get
        Set(ByVal value As Object)
            Dim New_ID As String = If(value Is Nothing OrElse IsDBNull(value), "", Latin_Digits(CStr(value)).Trim)
            If New_ID = xID AndAlso Not IS_Tekrar Then Return
            xID = New_ID
            Parts.txt_Code.Text = xID
            If Find_Name() Then RaiseEvent Z_Change(Me)
        End Set
    End Property

    Public Property Value As Long
        Get
            Return Val_ID
        End Get
        Set(ByVal value As Long)
            ID = If(value = 0, "", CStr(value))
        End Set
    End Property

    Public ReadOnly Property Val_ID As Long
        Get
            Return CLng(Val(xID))
        End Get
    End Property

    ''' <summary>The name found for the code; empty while no row matches.</summary>
    <System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            Return Parts.txt_Name.Text
        End Get
        Set(ByVal value As String)
            Parts.txt_Name.Text = value
        End Set
    End Property

    ''' <summary>False, with the "empty field" message, while the code has no row.</summary>
    Public Function Check_Validate() As Boolean
        If Parts.txt_Name.Text <> "" Then Return True
        Return Empty_Field(Parts.txt_Code, Caption)
    End Function

    Public Sub Clear()
        ID = ""
    End Sub

    Private Function Code_Param(ByVal Params As RALVELIN.Data.Databank.RALVELIN_ParametrCollection) As String
        If NoeCode = Noe_Code.IS_Number Then
            Params.Add("@Code", SqlDbType.BigInt, Val_ID)
        Else
            Params.Add("@Code", SqlDbType.NVarChar, xID)
        End If
        Return "@Code"
    End Function

    ''' <summary>
    ''' Reads the name; False while it waits. Until the table and its columns are named (the
    ''' designer sets the code before them), the lookup and Z_Change wait for Load.
    ''' </summary>
    Private Function Find_Name() As Boolean
        Parts.txt_Name.Text = ""
        xLoad_Pending = False
        If xID = "" OrElse (NoeCode = Noe_Code.IS_Number AndAlso Val_ID = 0) Then Return True
        If Name_Table = Nothing OrElse Name_Code = Nothing OrElse Name_Name = Nothing Then xLoad_Pending = True : Return False
        Dim Params As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Dim Str As String = "Select " & Name_Name & " From " & Name_Table & " Where " & Name_Code & " = " & Code_Param(Params) & " " & SQL & " " & SQL_Shobe
        Dim Dt As DataTable = Open_Table(Me, Str, Params)
        If Dt IsNot Nothing AndAlso Dt.Rows.Count > 0 Then Parts.txt_Name.Text = Dt.Rows(0)(0).ToString
        Return True
    End Function

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        If xLoad_Pending AndAlso Find_Name() Then RaiseEvent Z_Change(Me)
    End Sub

    Private Sub Code_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If NoeCode = Noe_Code.IS_Number AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(Latin_Digit(e.KeyChar)) Then e.Handled = True : Return
        If e.KeyChar = ChrW(Keys.Return) Then
            If Parts.txt_Code.Text = "" Then
                Select_Click(Parts.cmd_Select, EventArgs.Empty)
            ElseIf Parts.txt_Code.Text <> xID Then
                ID = Parts.txt_Code.Text
            End If
            If Enter_Key(Me, e, IS_NextFocus) Then RaiseEvent Z_KeyLost(Me, e)
        End If
    End Sub

    ''' <summary>The wrapper's Z_Click chooses the code; without a handler the table's rows are listed.</summary>
    Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim xCode As Long = 0
        If Z_ClickEvent IsNot Nothing Then
            RaiseEvent Z_Click(Me, xCode)
            If xCode <> 0 Then ID = xCode
            Return
        End If
        If Name_Table = Nothing Then Return
        Dim Params As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Dim Str As String = "Select " & Name_Code & ", " & Name_Name & " From " & Name_Table & " Where 1 = 1 " & SQL & " " & SQL_Shobe
        Dim Code As Object = Zd_Select.Select_Code(Me, Caption, Str, Params)
        If Code IsNot Nothing AndAlso Not IsDBNull(Code) Then ID = Code
    End Sub
End Class
