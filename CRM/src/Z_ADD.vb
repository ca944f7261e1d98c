Imports RALVELIN.Data.Databank

''' <summary>
''' نشانی: گره درخت نشانیها (ST_ADD)، جزئیات، پلاک، واحد و موقعیت روی نقشه ("عرض,طول").
''' </summary>
Public Class Z_ADD
    Inherits UserControl
    Private ReadOnly Z_Groh1 As New RALVELIN.Tools.Z_Groh With {.Dock = DockStyle.Fill, .Caption = "آدرس:", .Caption_Visible = True,
        .zName_Table = "ST_ADD", .zCode_C_GH = "Code_ST_GH", .Get_Funtcion = "Get_ADD(@,'',0,0)"}
    Private ReadOnly txtDesc As New TextBox With {.Dock = DockStyle.Left, .Width = 180}
    Private ReadOnly txtPelak As New TextBox With {.Dock = DockStyle.Left, .Width = 50}
    Private ReadOnly txtVahed As New TextBox With {.Dock = DockStyle.Left, .Width = 40}
    Private ReadOnly cmdMap As New System.Windows.Forms.Button With {.Dock = DockStyle.Left, .Width = 36, .Text = "نقشه"}
    Private xLocation As String
    ''' <summary>نوع سندی که موقعیت آن روی نقشه نشان داده می شود.</summary>
    Public Property Noe_Map As CRM.Z_MVC.MVC_Classes.Table_Type

    Public Sub New()
        Controls.Add(Z_Groh1)
        Controls.AddRange(New Control() {txtDesc, txtPelak, txtVahed, cmdMap})
        AddHandler cmdMap.Click, AddressOf cmdMap_Click
    End Sub

    Public Property Value As Object
        Get
            Return Val(E_Public.Null_Load(Z_Groh1.ID))
        End Get
        Set(ByVal value As Object)
            Z_Groh1.ID = If(Val(E_Public.Null_Load(value)) = 0, "", CStr(value))
        End Set
    End Property
    Public Property ID As Object
        Get
            Return Value
        End Get
        Set(ByVal value As Object)
            Me.Value = value
        End Set
    End Property
    Public Property Noe_List As RALVELIN.Tools.Zd_Groh.en_List
        Get
            Return Z_Groh1.Noe_List
        End Get
        Set(ByVal value As RALVELIN.Tools.Zd_Groh.en_List)
            Z_Groh1.Noe_List = value
        End Set
    End Property
    Public Property ADD_Desc As String
        Get
            Return txtDesc.Text
        End Get
        Set(ByVal value As String)
            txtDesc.Text = E_Null(value)
        End Set
    End Property
    Public Property ADD_Pelak As Double
        Get
            Return Val(txtPelak.Text)
        End Get
        Set(ByVal value As Double)
            txtPelak.Text = If(value = 0, "", CStr(value))
        End Set
    End Property
    Public Property ADD_Vahed As Long
        Get
            Return Val(txtVahed.Text)
        End Get
        Set(ByVal value As Long)
            txtVahed.Text = If(value = 0, "", CStr(value))
        End Set
    End Property

    Private Shared Function E_Null(ByVal Value As Object) As String
        If Value Is Nothing OrElse IsDBNull(Value) Then Return ""
        Return CStr(Value)
    End Function

    Public Function Check_Validate() As Boolean
        Return Z_Groh1.Check_Validate()
    End Function

    ''' <summary>موقعیت ذخیره شده ("عرض,طول" یا خالی).</summary>
    Public Sub L_Data(ByVal Location As Object)
        xLocation = E_Null(Location)
    End Sub
    ''' <summary>پارامتر موقعیت برای ذخیره (بدون موقعیت: Null).</summary>
    Public Sub Save_Location(ByVal Params As RALVELIN_ParametrCollection, ByVal Name_Param As String)
        Params.Add(Name_Param, SqlDbType.NVarChar, If(xLocation = Nothing, DBNull.Value, CObj(xLocation)), xLocation = Nothing, 100)
    End Sub

    Private Sub cmdMap_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Point As RALVELIN.GIS.GIS_Z_Point = Nothing
        If xLocation <> Nothing Then
            Dim P() As String = xLocation.Split(","c)
            Point = New RALVELIN.GIS.GIS_Z_Point(0, ADD_Desc, "", Val(P(1)), Val(P(0)))
        End If
        If MDL_Map.Map_Form_Show(FindForm, False, Point) AndAlso Point IsNot Nothing Then
            xLocation = Point.Y & "," & Point.X
        End If
    End Sub
End Class
