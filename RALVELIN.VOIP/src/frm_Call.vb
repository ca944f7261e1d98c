' Shows one contact's name and phone numbers in a dialog and dials any of them through a CallLine
' object. Both constructors store the line and a dial prefix, then fill the text boxes. Each call
' button passes its box's text to Voip_Call, which adds the prefix and hands the result to
' Z_Originate.
Imports AsterNET
Imports AsterNET.Manager
Imports AsterNET.Manager.Event
Imports RALVELIN.Public
Public Class frm_Call
    Public TableName As String
    Public TableCode As String
    Private Save As Boolean = False
    Private Voip_Obj As CallLine
    ''' <summary>
    ''' Prefix placed before every number in Voip_Call. Both constructors set it.
    ''' </summary>
    Private Pish_Code As String
    Private Sub frm_Call_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub
    Public Sub New(ByVal Voip_Object As CallLine, ByVal Name_CC As String, ByVal Tel_List(,) As String, ByVal Pish_Code As String)
        Voip_Obj = Voip_Object
        Me.Pish_Code = Pish_Code
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        txt_Name.Text = Name_CC
        ' Tel_List rows 0 to 4 map to Tel1, Tel2, Fax, Mobile and Other. Column 0 is a caption
        ' that replaces the designer label, with a colon added, only when it is neither Nothing
        ' nor empty. Column 1 is the number. The array needs at least five rows and two columns,
        ' or indexing throws.
        If Tel_List(0, 0) <> Nothing Then lbl_1.Text = Tel_List(0, 0) & ":"
        txt_Tel1.Text = Tel_List(0, 1)
        If Tel_List(1, 0) <> Nothing Then lbl_2.Text = Tel_List(1, 0) & ":"
        txt_Tel2.Text = Tel_List(1, 1)
        If Tel_List(2, 0) <> Nothing Then lbl_3.Text = Tel_List(2, 0) & ":"
        txt_Fax.Text = Tel_List(2, 1)
        If Tel_List(3, 0) <> Nothing Then lbl_4.Text = Tel_List(3, 0) & ":"
        txt_Mobile.Text = Tel_List(3, 1)
        If Tel_List(4, 0) <> Nothing Then lbl_5.Text = Tel_List(4, 0) & ":"
        txt_Other.Text = Tel_List(4, 1)

    End Sub

    ''' <summary>
    ''' This overload takes no captions and no Other number, so the labels and txt_Other keep their
    ''' designer values.
    ''' </summary>
    Public Sub New(ByVal Voip_Object As CallLine, ByVal Name_CC As String, ByVal Tel1 As String, ByVal Tel2 As String, ByVal Fax As String, ByVal Mobile As String, ByVal Pish_Code As String)
        Voip_Obj = Voip_Object
        Me.Pish_Code = Pish_Code
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        txt_Name.Text = Name_CC
        txt_Tel1.Text = Tel1
        txt_Tel2.Text = Tel2
        txt_Fax.Text = Fax
        txt_Mobile.Text = Mobile
    End Sub

    Private Sub frm_Call_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub
    '
    Private Sub cmd_Tel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Tel1.Click
        Voip_Call(txt_Tel1.Text)
    End Sub
    Private Sub cmd_Tel2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Tel2.Click
        Voip_Call(txt_Tel2.Text)
    End Sub
    '
    Private Sub cmd_Fax_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Fax.Click
        Voip_Call(txt_Fax.Text)
    End Sub
    '
    Private Sub cmd_Mobile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Mobile.Click
        Voip_Call(txt_Mobile.Text)
    End Sub
    '
    Private Sub cmd_Other_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Other.Click
        Voip_Call(txt_Other.Text)
    End Sub
    Private Sub Voip_Call(ByVal Tel As String)
        ' With prefix "9" and box text "5551234", the dialed string is "95551234". An empty box
        ' still originates a call with just the prefix.
        Voip_Obj.Z_Originate(Pish_Code & Tel)
    End Sub
End Class
