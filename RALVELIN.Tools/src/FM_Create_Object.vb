' Builds a data-entry form at run time from field descriptions held as JSON, and moves each
' field's value between its control and a database row. Load_Object appends a field to xFilde and
' sends it to a Create_ method, which stacks a GroupBox on the tab, usually adds a right-aligned
' caption label, adds the editing control, and stores that control in the entry just appended.
' Value_Load and L_Data fill the controls from a row, Check_Validate checks the required fields,
' and S_Data, S_Insert and S_Update build parameters and column lists, all walking xFilde in the
' same order. Attachment fields do not use a column: Atach_Load and Atach_Save_SQL read and write
' a separate table keyed by the table name and ID_Code.
Imports RALVELIN.Public
Imports Newtonsoft.Json
Imports RALVELIN.Error

Imports RALVELIN.Data

Public Class FM_Create_Object
    ''' <summary>
    ''' Form handed to the E_Data and E_Public helpers, which use it for queries and the wait
    ''' display.
    ''' </summary>
    Private MyForm As Form
    ''' <summary>
    ''' Form width the layout is based on: group widths and the default positions of picture,
    ''' attachment, select and date-time controls are worked out from it.
    ''' </summary>
    Private FM_Width As Integer
    ''' <summary>
    ''' Written as Table_Code in attachment rows and used to filter them, so attachments from
    ''' different tables that share an ID_Code stay apart.
    ''' </summary>
    Private MyTable_Name As String
    ''' <summary>
    ''' Read each time attachment SQL is built, so a new value here changes which rows later
    ''' attachment loads and saves use.
    ''' </summary>
    Public ID_Code As Long
    ''' <summary>
    ''' Key passed to Mdl_EncryptStr and Mdl_DecryptStr for the password stored with each attachment
    ''' row.
    ''' </summary>
    Public Encript_Pass As String
    ''' <summary>
    ''' Password each attachment is zipped with; it is stored with the row, encrypted with
    ''' Encript_Pass.
    ''' </summary>
    Public Pass_Atach As String
    Private E_AtachDBName As String

    ''' <summary>
    ''' One entry per loaded field, in load order. S_Data, S_Insert and S_Update all walk it by
    ''' index, so their parameter and column lists line up. It stays Nothing until the first
    ''' Load_Object call, and the methods that loop over it read xFilde.Length, so load at least one
    ''' field before calling them.
    ''' </summary>
    Public xFilde() As FM_Filde
    ''' <summary>
    ''' Only stores the settings; no controls exist until Load_Object is called. The attachment
    ''' table name defaults to E_Atachment.
    ''' </summary>
    Public Sub New(ByVal MeForm As Form, ByVal xWidth As Integer, ByVal Encript_Pass As String, ByVal Pass_Atach As String, ByVal Table_name As String, ByVal ID_Code As Long, Optional ByVal E_Atach_DBName As String = "E_Atachment")
        RALVELIN_Data_Load()
        FM_Width = xWidth
        Me.Encript_Pass = Encript_Pass
        E_AtachDBName = E_Atach_DBName
        MyForm = MeForm
        MyTable_Name = Table_name
        Me.ID_Code = ID_Code
        Me.Pass_Atach = Pass_Atach
    End Sub
    ''' <summary>
    ''' Adds the field to xFilde before any control exists, because every Create_ method writes its
    ''' control into xFilde(xFilde.Length - 1). Calling a Create_ method directly, without this
    ''' step, would put its control on whichever field was appended last.
    ''' </summary>
    Public Sub Load_Object(ByVal xObject As FM_Filde, ByVal xTab As TabPage, ByVal Fild_JSon As String)
        If xFilde Is Nothing Then
            ReDim Preserve xFilde(0)
        Else
            ' ReDim takes an upper bound, so passing the current Length adds exactly one slot:
            ' with 3 entries, ReDim Preserve xFilde(3) gives 4.
            ReDim Preserve xFilde(xFilde.Length)
        End If
        xFilde(xFilde.Length - 1) = xObject

        ' A type with no Case here, such as T_SH or T_List, still gets its xFilde entry and a
        ' column in the SQL lists, but no control is created and its xObj stays as it arrived.
        Select Case xObject.Type
            Case Enum_Fild_Type.T_Text
                Create_TextBox(xTab, Fild_JSon)

            Case Enum_Fild_Type.T_Price
                Create_Price(xTab, Fild_JSon)

            Case Enum_Fild_Type.T_Combo
                Create_Combo(xTab, Fild_JSon)

            Case Enum_Fild_Type.T_Radio
                Create_Radio(xTab, Fild_JSon)

            Case Enum_Fild_Type.T_Date
                Create_Date(xTab, Fild_JSon)

            Case Enum_Fild_Type.T_Time
                Create_Time(xTab, Fild_JSon)

            Case Enum_Fild_Type.T_Pic
                Create_Pic(xTab, Fild_JSon)

            Case Enum_Fild_Type.T_Atach
                Create_Atach(xTab, Fild_JSon)

            Case Enum_Fild_Type.T_Select
                Create_Select(xTab, Fild_JSon)

            Case Enum_Fild_Type.T_Report_Select
                Create_Report_Select(xTab, Fild_JSon)

            Case Enum_Fild_Type.T_Check
                Create_Check(xTab, Fild_JSon)

            Case Enum_Fild_Type.T_DateTime
                Create_DateTime(xTab, Fild_JSon)

        End Select
    End Sub

    ''' <summary>
    ''' Resize handler for full-width fields. Late binding on e, which is typed Object, stretches
    ''' the group's first child (index 0) to the group's width.
    ''' </summary>
    Private Sub Sub_Resize(ByVal e As Object, ByVal o As EventArgs)
        e.Controls(0).Width = e.Width
    End Sub

    ''' <summary>
    ''' Resize handler for fixed-width fields: moves the first child so its right edge meets the
    ''' group's right edge. A 500-wide group with a 200-wide child puts the child's Left at 300.
    ''' </summary>
    Private Sub Sub_Resize_2(ByVal e As Object, ByVal o As EventArgs)
        e.Controls(0).Left = e.Width - e.Controls(0).Width
    End Sub

    ''' <summary>
    ''' Adds the group before placing it, so the Count test sees it. The first group on the tab sits
    ''' at Top 0. Each later group goes 2 pixels below the control added just before it (index Count
    ''' - 2): a previous Bottom of 62 gives Top 64. Create_ methods that enlarge their group do so
    ''' before the next group is placed, so the next one lands below the enlarged height.
    ''' </summary>
    Public Sub GRP_Create(ByVal xTab As TabPage, ByRef GRP As GroupBox)
        xTab.Controls.Add(GRP)
        GRP.Left = 5
        GRP.Width = FM_Width - 20
        GRP.Height = 60
        If xTab.Controls.Count = 1 Then
            GRP.Top = 0
        Else
            GRP.Top = xTab.Controls(xTab.Controls.Count - 2).Bottom + 2
        End If
        GRP.Anchor = AnchorStyles.Left + AnchorStyles.Top + AnchorStyles.Right
    End Sub

    ''' <summary>
    ''' Names the label "l_" plus the field name. Left is worked out only after Text and AutoSize
    ''' are set, so the label's own width is used to put its right edge 2 pixels inside the group.
    ''' The controls are then placed to the left of the label.
    ''' </summary>
    Public Sub Label_Create(ByRef GRP As GroupBox, ByVal lbl As Label, ByVal Name_lbl As String, ByVal Caption As String)
        GRP.Controls.Add(lbl)
        lbl.Name = "l_" & Name_lbl
        lbl.TextAlign = ContentAlignment.MiddleRight
        lbl.Text = Caption & " : "
        lbl.Top = 20
        lbl.AutoSize = True
        lbl.Left = GRP.Width - lbl.Width - 2
        lbl.Anchor = AnchorStyles.Right + AnchorStyles.Top


    End Sub
#Region "Create Objects"
    ''' <summary>
    ''' Text field whose input mode comes from Text_Type. A Width of 0 means fill: the box starts 5
    ''' pixels in, takes the group width less the label width and 10, and is anchored left and right
    ''' so it stretches. Any other width is fixed and placed 10 pixels left of the label: with the
    ''' label at Left 400 and Width 150, Left is 240. MaxLength comes from Len.
    ''' </summary>
    Public Sub Create_TextBox(ByVal xTab As TabPage, ByVal Fild_JSon As String)
        'Texbox
        Dim MyObj As FM_TextBox = JsonConvert.DeserializeObject(Of FM_TextBox)(Fild_JSon)
        Dim GRP As New GroupBox
        GRP_Create(xTab, GRP)
        Dim lbl As New Label

        Label_Create(GRP, lbl, MyObj.xFile.Name, MyObj.xFile.Caption)
        Dim txt As New Textbox
        GRP.Controls.Add(txt)
        txt.Name = "T_" & MyObj.xFile.Name
        txt.Width = IIf(MyObj.Width = 0, (GRP.Width - lbl.Width - 10), MyObj.Width)
        txt.Left = IIf(MyObj.Width = 0, 5, lbl.Left - MyObj.Width - 10)
        txt.Top = 19
        ' A field marked required is flagged on the box itself, and Check_Validate later calls
        ' that box's own Check_Validate.
        txt.IS_Validate = MyObj.xFile.IS_Required
        txt.IS_NextFocus = True
        txt.Anchor = IIf(MyObj.Width = 0, AnchorStyles.Left + AnchorStyles.Top + AnchorStyles.Right, AnchorStyles.Right + AnchorStyles.Top)
        txt.MaxLength = MyObj.Len
        Select Case MyObj.Text_Type
            Case Enum_Text_Type.T_String
                txt.IS_Number = Textbox.Noe_Text.IS_Text

            Case Enum_Text_Type.T_Multi
                txt.IS_Number = Textbox.Noe_Text.IS_Text
                txt.Multiline = True
                ' A multiline box is 50 high unless Height is given. The group grows to the box
                ' height plus 20 so the next group is stacked below it.
                txt.Height = IIf(MyObj.Height = 0, 50, MyObj.Height)
                GRP.Height = txt.Height + 20
                txt.Multiline = True
                txt.ScrollBars = ScrollBars.Vertical
            Case Enum_Text_Type.T_Smallint
                txt.IS_Number = Textbox.Noe_Text.IS_Number

            Case Enum_Text_Type.T_Int
                txt.IS_Number = Textbox.Noe_Text.IS_Number
            Case Enum_Text_Type.T_Bigint
                txt.IS_Number = Textbox.Noe_Text.IS_Number
            Case Enum_Text_Type.T_Number
                txt.IS_Number = Textbox.Noe_Text.IS_Number
            Case Enum_Text_Type.T_Tel
                txt.IS_Number = Textbox.Noe_Text.IS_Number
            Case Enum_Text_Type.T_Mobile
                txt.IS_Number = Textbox.Noe_Text.IS_Number
            Case Enum_Text_Type.T_Ashar
                txt.IS_Number = Textbox.Noe_Text.IS_Number_Ashar
            Case Enum_Text_Type.T_Pass
                txt.IS_Number = Textbox.Noe_Text.IS_Text
                txt.PasswordChar = MyObj.Pass

        End Select

        ' Stores the control on the entry Load_Object just appended; Value_Save, Value_Load and
        ' Check_Validate cast xObj back to this type.
        xFilde(xFilde.Length - 1).xObj = txt

    End Sub

    ''' <summary>
    ''' Price field laid out like a text box, except that a full-width box starts at Left 0 and is
    ''' anchored only to the right, so it does not stretch when the form is resized.
    ''' </summary>
    Public Sub Create_Price(ByVal xTab As TabPage, ByVal Fild_JSon As String)
        'Price
        Dim MyObj As FM_Price = JsonConvert.DeserializeObject(Of FM_Price)(Fild_JSon)
        Dim GRP As New GroupBox
        GRP_Create(xTab, GRP)
        Dim lbl As New Label
        Label_Create(GRP, lbl, MyObj.xFile.Name, MyObj.xFile.Caption)

        Dim txt As New Z_Price
        GRP.Controls.Add(txt)
        txt.Name = "T_" & MyObj.xFile.Name
        txt.Width = IIf(MyObj.Width = 0, (GRP.Width - lbl.Width - 10), MyObj.Width)
        txt.Left = IIf(MyObj.Width = 0, 0, lbl.Left - MyObj.Width - 10)
        txt.Top = 19
        txt.IS_NextFocus = True
        txt.Anchor = AnchorStyles.Right + AnchorStyles.Top
        xFilde(xFilde.Length - 1).xObj = txt
    End Sub

    ''' <summary>
    ''' The drop-down list style limits the choice to the loaded Values, so the saved Text is always
    ''' one of them or empty. With Select_First and at least one value, the first item starts
    ''' selected.
    ''' </summary>
    Public Sub Create_Combo(ByVal xTab As TabPage, ByVal Fild_JSon As String)
        'Combo
        Dim MyObj As FM_Combo = JsonConvert.DeserializeObject(Of FM_Combo)(Fild_JSon)
        Dim GRP As New GroupBox
        GRP_Create(xTab, GRP)
        Dim lbl As New Label
        Label_Create(GRP, lbl, MyObj.xFile.Name, MyObj.xFile.Caption)
        Dim cmb As New ComboBox
        GRP.Controls.Add(cmb)
        cmb.Name = "C_" & MyObj.xFile.Name
        cmb.Width = IIf(MyObj.Width = 0, (GRP.Width - lbl.Width - 10), MyObj.Width)
        cmb.Left = IIf(MyObj.Width = 0, 0, lbl.Left - MyObj.Width - 10)
        cmb.Top = 19
        cmb.IS_NextFocus = True
        cmb.DropDownStyle = ComboBoxStyle.DropDownList
        cmb.Items.AddRange(MyObj.Values)
        cmb.Anchor = AnchorStyles.Right + AnchorStyles.Top
        If MyObj.Select_First And MyObj.Values.Length > 0 Then
            cmb.SelectedIndex = 0
        End If

        xFilde(xFilde.Length - 1).xObj = cmb
    End Sub

    ''' <summary>
    ''' Radio field described with the same JSON shape as a combo. The group is 40 pixels per value
    ''' and the buttons sit at Top 30, 60, 90 and so on, each 30 high: three values give a 120-high
    ''' group whose last button ends at 120. Buttons are named with the field name and their index.
    ''' </summary>
    Public Sub Create_Radio(ByVal xTab As TabPage, ByVal Fild_JSon As String)
        'Radio
        Dim MyObj As FM_Combo = JsonConvert.DeserializeObject(Of FM_Combo)(Fild_JSon)
        Dim GRP As New GroupBox
        GRP_Create(xTab, GRP)
        Dim lbl As New Label
        Label_Create(GRP, lbl, MyObj.xFile.Name, MyObj.xFile.Caption)
        GRP.Height = MyObj.Values.Length * 40
        For i As Integer = 0 To MyObj.Values.Length - 1
            Dim Rdb As New RadioButton
            GRP.Controls.Add(Rdb)
            Rdb.Name = "C_" & MyObj.xFile.Name & "_" & i
            Rdb.Width = IIf(MyObj.Width = 0, (GRP.Width - lbl.Width - 10), MyObj.Width)
            Rdb.Left = IIf(MyObj.Width = 0, 0, lbl.Left - MyObj.Width - 10)
            Rdb.Top = 30 * (i + 1)
            Rdb.Text = Trim(MyObj.Values(i))
            Rdb.Height = 30
            Rdb.Anchor = AnchorStyles.Right + AnchorStyles.Top
        Next
        If MyObj.Select_First And MyObj.Values.Length > 0 Then
            ' Controls(1) is the first button, because the caption label was added to the group
            ' first at index 0.
            DirectCast(GRP.Controls(1), RadioButton).Checked = True
        End If
        ' The group holds the buttons; the checked one's text is the value.
        xFilde(xFilde.Length - 1).xObj = GRP
    End Sub

    ''' <summary>
    ''' With Select_Date the control's Reset sets the starting value; otherwise Value from the JSON
    ''' is written into Text.
    ''' </summary>
    Public Sub Create_Date(ByVal xTab As TabPage, ByVal Fild_JSon As String)
        'date
        Dim MyObj As FM_Date = JsonConvert.DeserializeObject(Of FM_Date)(Fild_JSon)
        Dim GRP As New GroupBox
        GRP_Create(xTab, GRP)
        Dim lbl As New Label
        Label_Create(GRP, lbl, MyObj.xFile.Name, MyObj.xFile.Caption)
        Dim txt As New Z_Date
        GRP.Controls.Add(txt)
        txt.Name = "T_" & MyObj.xFile.Name
        txt.Width = IIf(MyObj.Width = 0, (GRP.Width - lbl.Width - 10), MyObj.Width)
        txt.Left = IIf(MyObj.Width = 0, 0, lbl.Left - MyObj.Width - 10)
        txt.Top = 19
        txt.IS_NextFocus = True
        txt.Anchor = AnchorStyles.Right + AnchorStyles.Top
        If MyObj.Select_Date Then
            txt.Reset()
        Else
            txt.Text = MyObj.Value
        End If


        xFilde(xFilde.Length - 1).xObj = txt
    End Sub

    ''' <summary>
    ''' Same choice as Create_Date: Select_Time calls Reset, and otherwise the JSON Value goes into
    ''' Text.
    ''' </summary>
    Public Sub Create_Time(ByVal xTab As TabPage, ByVal Fild_JSon As String)
        'time
        Dim MyObj As FM_Time = JsonConvert.DeserializeObject(Of FM_Time)(Fild_JSon)
        Dim GRP As New GroupBox
        GRP_Create(xTab, GRP)
        Dim lbl As New Label
        Label_Create(GRP, lbl, MyObj.xFile.Name, MyObj.xFile.Caption)
        Dim txt As New Z_Time
        GRP.Controls.Add(txt)
        txt.Name = "T_" & MyObj.xFile.Name
        txt.Width = IIf(MyObj.Width = 0, (GRP.Width - lbl.Width - 10), MyObj.Width)
        txt.Left = IIf(MyObj.Width = 0, 0, lbl.Left - MyObj.Width - 10)
        txt.Top = 19
        txt.IS_NextFocus = True
        txt.Anchor = AnchorStyles.Right + AnchorStyles.Top
        If MyObj.Select_Time Then
            txt.Reset(Nothing)
        Else
            txt.Text = MyObj.Value
        End If


        xFilde(xFilde.Length - 1).xObj = txt
    End Sub

    ''' <summary>
    ''' Picture field: 150 high unless Height is given, and the group grows to the picture height
    ''' plus 20. A width of 0 gives the picture FM_Width less the label's Left and the stretching
    ''' resize handler. A fixed width is placed from FM_Width and gets the right-aligning handler.
    ''' IS_Scan controls Scan_Visible.
    ''' </summary>
    Public Sub Create_Pic(ByVal xTab As TabPage, ByVal Fild_JSon As String)
        'picBox
        Dim MyObj As FM_Pic = JsonConvert.DeserializeObject(Of FM_Pic)(Fild_JSon)
        Dim GRP As New GroupBox
        GRP_Create(xTab, GRP)
        Dim lbl As New Label
        Label_Create(GRP, lbl, MyObj.xFile.Name, MyObj.xFile.Caption)
        Dim Pic As New Z_Pic
        GRP.Controls.Add(Pic)
        Pic.Name = "Pic_" & MyObj.xFile.Name
        Pic.Height = IIf(MyObj.Height = 0, 150, MyObj.Height)
        Pic.Width = IIf(MyObj.Width = 0, (FM_Width - lbl.Left), MyObj.Width)
        Pic.Left = IIf(MyObj.Width = 0, 0, FM_Width - MyObj.Width - 10)
        Pic.Top = 19
        GRP.Height = Pic.Height + 20
        Pic.Scan_Visible = MyObj.IS_Scan
        If MyObj.Width = 0 Then
            AddHandler GRP.Resize, AddressOf Sub_Resize
        Else
            AddHandler GRP.Resize, AddressOf Sub_Resize_2
        End If
        xFilde(xFilde.Length - 1).xObj = Pic
    End Sub

    ''' <summary>
    ''' No separate label: the caption goes to the attachment control itself, which is the group's
    ''' only child at index 0 for the resize handlers.
    ''' </summary>
    Public Sub Create_Atach(ByVal xTab As TabPage, ByVal Fild_JSon As String)
        'atach
        Dim MyObj As FM_Atach = JsonConvert.DeserializeObject(Of FM_Atach)(Fild_JSon)
        Dim GRP As New GroupBox
        GRP_Create(xTab, GRP)

        Dim At As New Z_Atach
        GRP.Controls.Add(At)
        At.Name = "At_" & MyObj.xFile.Name
        At.Caption = MyObj.xFile.Caption & " : "
        At.Width = IIf(MyObj.Width = 0, FM_Width, MyObj.Width)
        At.Left = IIf(MyObj.Width = 0, 0, FM_Width - MyObj.Width - 10)
        At.Top = 19

        If MyObj.Width = 0 Then
            AddHandler GRP.Resize, AddressOf Sub_Resize
        Else
            AddHandler GRP.Resize, AddressOf Sub_Resize_2
        End If

        xFilde(xFilde.Length - 1).xObj = At
    End Sub

    ''' <summary>
    ''' Lookup field with no separate label. Its lookup settings are built from MyObj.Noe plus fixed
    ''' source names and columns, the same set Create_Report_Select uses.
    ''' </summary>
    Public Sub Create_Select(ByVal xTab As TabPage, ByVal Fild_JSon As String)
        'Select
        Dim MyObj As FM_Select = JsonConvert.DeserializeObject(Of FM_Select)(Fild_JSon)
        Dim GRP As New GroupBox
        GRP_Create(xTab, GRP)

        Dim At As New Z_Sub_Select
        GRP.Controls.Add(At)
        At.Name = "S_" & MyObj.xFile.Name
        At.Caption = MyObj.xFile.Caption & " : "
        At.Width = IIf(MyObj.Width = 0, FM_Width - 10, MyObj.Width)
        At.Left = IIf(MyObj.Width = 0, 0, FM_Width - MyObj.Width - 10)
        At.Top = 19
        At.IS_NextFocus = True
        Dim xT As Z_Sub_Select.Table_Noe
        xT.Set_New(MyObj.Noe, "JallaTec_Medical", "E_BaseInf", "E_Base_Select", "Code", "Name_Num1", True)
        At.Table_ = xT

        If MyObj.Width = 0 Then
            AddHandler GRP.Resize, AddressOf Sub_Resize
        Else
            AddHandler GRP.Resize, AddressOf Sub_Resize_2
        End If

        xFilde(xFilde.Length - 1).xObj = At
    End Sub

    ''' <summary>
    ''' Unlike Create_Select, this adds a label, so a full-width control is FM_Width less the label
    ''' width and 15.
    ''' </summary>
    Public Sub Create_Report_Select(ByVal xTab As TabPage, ByVal Fild_JSon As String)
        'Report_Select
        Dim MyObj As FM_Select_Report = JsonConvert.DeserializeObject(Of FM_Select_Report)(Fild_JSon)
        Dim GRP As New GroupBox
        GRP_Create(xTab, GRP)

        Dim lbl As New Label
        Label_Create(GRP, lbl, MyObj.xFile.Name, MyObj.xFile.Caption)

        Dim At As New Z_Select_Report
        GRP.Controls.Add(At)
        At.Name = "S_" & MyObj.xFile.Name
        At.Caption = MyObj.xFile.Caption & " : "
        At.Width = IIf(MyObj.Width = 0, FM_Width - lbl.Width - 15, MyObj.Width)
        At.Left = IIf(MyObj.Width = 0, 0, lbl.Left - MyObj.Width - 10)
        At.Top = 19
        At.IS_NextFocus = True
        Dim xT As Z_Sub_Select.Table_Noe
        xT.Set_New(MyObj.Noe, "JallaTec_Medical", "E_BaseInf", "E_Base_Select", "Code", "Name_Num1", True)
        At.Table_ = xT

        If MyObj.Width = 0 Then
            AddHandler GRP.Resize, AddressOf Sub_Resize
        Else
            AddHandler GRP.Resize, AddressOf Sub_Resize_2
        End If

        xFilde(xFilde.Length - 1).xObj = At
    End Sub

    ''' <summary>
    ''' The caption is the check box's own text. Left is worked out after AutoSize so the box sits
    ''' 10 pixels inside the group's right edge, and the JSON Checked value sets its starting state.
    ''' </summary>
    Public Sub Create_Check(ByVal xTab As TabPage, ByVal Fild_JSon As String)
        'Check_Box
        Dim MyObj As FM_Check = JsonConvert.DeserializeObject(Of FM_Check)(Fild_JSon)
        Dim GRP As New GroupBox
        GRP_Create(xTab, GRP)
        Dim chk As New Checkbox
        GRP.Controls.Add(chk)
        chk.Name = "Ch_" & MyObj.xFile.Name
        chk.AutoSize = True
        chk.Text = MyObj.xFile.Caption
        chk.Left = GRP.Width - chk.Width - 10
        chk.Top = 19
        chk.IS_NextFocus = True
        chk.Checked = MyObj.Checked
        chk.Anchor = AnchorStyles.Right + AnchorStyles.Top

        xFilde(xFilde.Length - 1).xObj = chk
    End Sub

    ''' <summary>
    ''' Date-time picker 300 wide unless Width is given, placed left of the label from FM_Width:
    ''' with FM_Width 800, a 300 picker and an 80 label, Left is 400. With Select_Date the picker
    ''' keeps its default value; otherwise the JSON Value is written into Text. The right-aligning
    ''' handler is added whatever the width.
    ''' </summary>
    Public Sub Create_DateTime(ByVal xTab As TabPage, ByVal Fild_JSon As String)
        'DateTime
        Dim MyObj As FM_DateTime = JsonConvert.DeserializeObject(Of FM_DateTime)(Fild_JSon)
        Dim GRP As New GroupBox
        GRP_Create(xTab, GRP)
        Dim lbl As New Label
        Label_Create(GRP, lbl, MyObj.xFile.Name, MyObj.xFile.Caption)
        Dim txt As New DateTimePicker
        GRP.Controls.Add(txt)
        txt.Name = "T_" & MyObj.xFile.Name
        txt.Width = IIf(MyObj.Width = 0, 300, MyObj.Width)
        txt.Left = FM_Width - txt.Width - lbl.Width - 20
        txt.Top = 19
        If MyObj.Select_Date Then

        Else
            txt.Text = MyObj.Value
        End If

        AddHandler GRP.Resize, AddressOf Sub_Resize_2
        xFilde(xFilde.Length - 1).xObj = txt
    End Sub
#End Region

#Region "Save_Fild_Value"
    ''' <summary>
    ''' Returns the column value for one field, read from its control, or Nothing if the field has
    ''' no control or its type has no case. S_Data passes the result straight in as a parameter
    ''' value.
    ''' </summary>
    Public Function Value_Save(ByVal MyFilde As FM_Filde) As Object
        If MyFilde.xObj Is Nothing Then Return Nothing

        Select Case MyFilde.Type
            Case Enum_Fild_Type.T_Text
                ' Text fields are read by the column's SQL type: VarChar takes the raw text, the
                ' decimal and money types take Z_Val_Ashar, and every other type takes Z_Val.
                Select Case MyFilde.SQL_Type.Type
                    Case SqlDbType.VarChar
                        Return DirectCast(MyFilde.xObj, Textbox).Text
                    Case SqlDbType.Decimal, SqlDbType.Float, SqlDbType.Money, SqlDbType.Real, SqlDbType.SmallMoney
                        Return DirectCast(MyFilde.xObj, Textbox).Z_Val_Ashar
                    Case Else
                        Return DirectCast(MyFilde.xObj, Textbox).Z_Val
                End Select

            Case Enum_Fild_Type.T_Price
                Return DirectCast(MyFilde.xObj, Z_Price).z_Price


            Case Enum_Fild_Type.T_Combo
                Return DirectCast(MyFilde.xObj, ComboBox).Text

            Case Enum_Fild_Type.T_Radio
                ' Gives the text of the checked button, or Nothing when none is checked.
                Return DirectCast(MyFilde.xObj, GroupBox).Controls.OfType(Of RadioButton).Where(Function(R) R.Checked).Select(Function(R) R.Text).FirstOrDefault

            Case Enum_Fild_Type.T_Date
                Return DirectCast(MyFilde.xObj, Z_Date).Text
            Case Enum_Fild_Type.T_Time
                Return DirectCast(MyFilde.xObj, Z_Time).Text
            Case Enum_Fild_Type.T_Pic
                Return DirectCast(MyFilde.xObj, Z_Pic).Z_Save_Byte()
            ' Attachments are not returned as a column value. When the old rows of the attachment
            ' table for this Table_Code and ID_Code are deleted, each file is zipped with Pass_Atach
            ' and inserted as its own row. Inserting stops at the first failed row, and the case
            ' ends at Return Nothing.
            Case Enum_Fild_Type.T_Atach
                Dim Atx As Z_Atach.File_Atach
                If E_Data.ExecuteNonquery(MyForm, "Delete from " & E_AtachDBName & " where Table_Code = '" & Replace(MyTable_Name, "'", "''") & "' and ID_Code=" & ID_Code, True) Then
                    For Each Atx In DirectCast(MyFilde.xObj, Z_Atach).File_Atachs
                        If Not Atach_Save_SQL(Atx.FileName, Atx.ZipByte(Pass_Atach), Atx.FileType) Then
                            Exit For
                        End If
                    Next
                End If
            Case Enum_Fild_Type.T_Select
                Return DirectCast(MyFilde.xObj, Z_Sub_Select).ID_Null

            Case Enum_Fild_Type.T_Report_Select
                Return DirectCast(MyFilde.xObj, Z_Select_Report).ID("")

            Case Enum_Fild_Type.T_Check

                Return DirectCast(MyFilde.xObj, Checkbox).Checked


            Case Enum_Fild_Type.T_DateTime
                Return DirectCast(MyFilde.xObj, DateTimePicker).Value

            Case Enum_Fild_Type.T_SH, Enum_Fild_Type.T_SH_T
                ' Val turns a blank or non-numeric ID into 0, which is stored as Nothing; "15" is
                ' returned as 15.
                If Val(DirectCast(MyFilde.xObj, Z_SH).ID) = 0 Then
                    Return Nothing
                Else
                    Return CLng(DirectCast(MyFilde.xObj, Z_SH).ID)
                End If

        End Select

        Return Nothing
    End Function
#End Region

#Region "Load_Fild_Value"
    ''' <summary>
    ''' Shows one stored value in a field's control; the cast is chosen by field type, the same way
    ''' Value_Save reads it.
    ''' </summary>
    Public Sub Value_Load(ByVal MyFilde As FM_Filde, ByVal value As Object)
        value = E_Public.Null_Load(value)
        ' A field with no control (T_SH, T_List) has nothing to show it in.
        If MyFilde.xObj Is Nothing Then Exit Sub

        Select Case MyFilde.Type
            Case Enum_Fild_Type.T_Text
                DirectCast(MyFilde.xObj, Textbox).Text = value

            Case Enum_Fild_Type.T_Price
                DirectCast(MyFilde.xObj, Z_Price).z_Price = value

            Case Enum_Fild_Type.T_Combo
                DirectCast(MyFilde.xObj, ComboBox).Text = value

            Case Enum_Fild_Type.T_Radio
                ' Checks the button whose text equals the value and clears the rest, so a value
                ' matching no button leaves none checked.
                For Each R As RadioButton In DirectCast(MyFilde.xObj, GroupBox).Controls.OfType(Of RadioButton) : R.Checked = (R.Text = value) : Next

            Case Enum_Fild_Type.T_Date
                DirectCast(MyFilde.xObj, Z_Date).Text = value
            Case Enum_Fild_Type.T_Time
                DirectCast(MyFilde.xObj, Z_Time).Text = value
            Case Enum_Fild_Type.T_Pic
                DirectCast(MyFilde.xObj, Z_Pic).Z_Load_Byte(value)
            Case Enum_Fild_Type.T_Atach
                ' The passed value is ignored; the files are read again from the attachment table
                ' for the current table name and ID_Code. Atach_Load can return Nothing, which
                ' goes on to Load_Atach unchanged.
                Dim xx() As Z_Atach.File_Atach = Atach_Load()
                DirectCast(MyFilde.xObj, Z_Atach).Load_Atach(xx)
            Case Enum_Fild_Type.T_Select
                DirectCast(MyFilde.xObj, Z_Sub_Select).ID = value

            Case Enum_Fild_Type.T_Report_Select
                DirectCast(MyFilde.xObj, Z_Select_Report).L_data(value)

            Case Enum_Fild_Type.T_Check

                DirectCast(MyFilde.xObj, Checkbox).Checked = value


            Case Enum_Fild_Type.T_DateTime
                DirectCast(MyFilde.xObj, DateTimePicker).Value = value

            Case Enum_Fild_Type.T_SH, Enum_Fild_Type.T_SH_T
                DirectCast(MyFilde.xObj, Z_SH).ID = value
        End Select

    End Sub

    ''' <summary>
    ''' Loads only the first row. Each field reads the column with its own Name, and the DataRow
    ''' indexer throws when that column is missing. An empty table leaves every control untouched,
    ''' because the row check runs before the first field is loaded.
    ''' </summary>
    Public Sub L_Data(ByVal Dbl As DataTable)
        For i As Integer = 0 To xFilde.Length - 1
            If Dbl.Rows.Count = 0 Then Exit Sub
            Value_Load(xFilde(i), E_Public.Null_Load(Dbl.Rows(0)(xFilde(i).Name)))
        Next
    End Sub

    ''' <summary>
    ''' Reads every attachment row for this table name and ID_Code and rebuilds the files, showing
    ''' the wait display while it works. Every exit removes the wait display, and both a failed
    ''' query and zero rows return Nothing. Single quotes in the table name are doubled so the SQL
    ''' literal stays well-formed.
    ''' </summary>
    Private Function Atach_Load() As Z_Atach.File_Atach()
        Dim dbl As New DataTable
        E_Public.Mdl_Wait(MyForm)
        If Not E_Data.Open_Data(MyForm, dbl, "Select * from " & E_AtachDBName & " where Table_Code = '" & Replace(MyTable_Name, "'", "''") & "' and ID_Code=" & ID_Code) Then
            E_Public.Mdl_Wait_Remove(MyForm)
            Return Nothing
        End If

        If dbl.Rows.Count = 0 Then
            E_Public.Mdl_Wait_Remove(MyForm)
            Return Nothing
        End If

        Dim xAtach(dbl.Rows.Count - 1) As Z_Atach.File_Atach
        Dim aa() As Byte
        For i As Integer = 0 To dbl.Rows.Count - 1
            aa = dbl.Rows(i)("Atach")
            xAtach(i).FileName = dbl.Rows(i)("File_Atach")
            ' FilePath carries the row's ID, not a disk path (Atach_Save_SQL writes no path).
            xAtach(i).FilePath = dbl.Rows(i)("ID")
            xAtach(i).FileType = dbl.Rows(i)("Noe_file")
            xAtach(i).IS_SQL_Saves = True
            Dim Str As String
            ' A blank Pass means the row was saved without a password, so UnZipByte gets the blank
            ' string; otherwise the stored value is decrypted with Encript_Pass first, matching
            ' Atach_Save_SQL.
            Str = dbl.Rows(i)("Pass").ToString
            If Str <> "" Then
                Str = E_Public.Mdl_DecryptStr(Str, Encript_Pass)
            End If
            xAtach(i).UnZipByte(aa, Str)

        Next
        E_Public.Mdl_Wait_Remove(MyForm)
        Return xAtach
    End Function

    ''' <summary>
    ''' Inserts one attachment row with parameters and returns whether the command succeeded;
    ''' Value_Save stops adding files at the first False. The file name, table name, ID_Code, file
    ''' type, the encrypted password and the zipped bytes each go to their own column.
    ''' </summary>
    Public Function Atach_Save_SQL(ByVal FileName As String, ByVal GetFile() As Byte, ByVal Noe_File As Z_Atach.Noe_Type) As Boolean
        Dim Pass As String = ""
        ' In VB a string compared to Nothing is treated as empty, so an empty or missing
        ' Pass_Atach stores an empty Pass, and Atach_Load then skips decryption.
        If Pass_Atach <> Nothing Then
            Pass = E_Public.Mdl_EncryptStr(Pass_Atach, Encript_Pass)
        End If

        Dim SQL_Str As String
        SQL_Str = "Insert into " & E_AtachDBName & " (File_Atach, Table_Code, ID_Code, Noe_File, Pass, Atach) values (@File_Atach, @Table_Code, @ID_Code, @Noe_File, @Pass, @Atach)"
        Dim Para As New Databank.RALVELIN_ParametrCollection
        Para.Add("@File_Atach", SqlDbType.VarChar, FileName)
        Para.Add("@Table_Code", SqlDbType.VarChar, MyTable_Name)
        Para.Add("@ID_Code", SqlDbType.Int, ID_Code)
        Para.Add("@Noe_File", SqlDbType.SmallInt, Noe_File)
        Para.Add("@Pass", SqlDbType.VarChar, Pass)
        Para.Add("@Atach", SqlDbType.Binary, GetFile)
        Dim i As Long = 0
        If E_Data.ExecuteNonquery(MyForm, SQL_Str, CommandType.Text, Para.Params, True, i) Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

#Region "IS_Validate"

    ''' <summary>
    ''' Checks only fields that have a control and are marked required. Radio, date, check box and
    ''' date-time fields, and any type without a case, are never checked. Returns True when no
    ''' validator refuses.
    ''' </summary>
    Public Function Check_Validate() As Boolean
        Dim IS_Check As Boolean = True
        For i As Integer = 0 To xFilde.Length - 1
            ' Every required field is checked; the first one refused stops the save.
            If xFilde(i).xObj Is Nothing Then Continue For
            If Not xFilde(i).IS_Required Then Continue For

            Select Case xFilde(i).Type

                Case Enum_Fild_Type.T_Text
                    If Not DirectCast(xFilde(i).xObj, Textbox).Check_Validate() Then Return False

                Case Enum_Fild_Type.T_Price
                    If Not DirectCast(xFilde(i).xObj, Z_Price).Check_Validate() Then Return False

                Case Enum_Fild_Type.T_Combo
                    If Not DirectCast(xFilde(i).xObj, ComboBox).Check_Validate() Then Return False

                Case Enum_Fild_Type.T_Radio
                    Continue For
                Case Enum_Fild_Type.T_Date
                    Continue For
                Case Enum_Fild_Type.T_Time
                    If Not DirectCast(xFilde(i).xObj, Z_Time).Check_Validate() Then Return False
                Case Enum_Fild_Type.T_Pic
                    If Not DirectCast(xFilde(i).xObj, Z_Pic).Check_Validate() Then Return False
                Case Enum_Fild_Type.T_Atach
                    If Not DirectCast(xFilde(i).xObj, Z_Atach).Check_Validate() Then Return False
                Case Enum_Fild_Type.T_Select
                    If Not DirectCast(xFilde(i).xObj, Z_Sub_Select).Check_Validate() Then Return False
                Case Enum_Fild_Type.T_Report_Select
                    If Not DirectCast(xFilde(i).xObj, Z_Select_Report).Check_Validate() Then Return False
                Case Enum_Fild_Type.T_Check
                    Continue For


                Case Enum_Fild_Type.T_DateTime
                    Continue For
                Case Enum_Fild_Type.T_SH, Enum_Fild_Type.T_SH_T
                    If Not DirectCast(xFilde(i).xObj, Z_SH).Check_Validate() Then Return False
                Case Else
                    Continue For

            End Select
        Next
        Return IS_Check
    End Function

#End Region

#Region "SQL_Insert"

    ''' <summary>
    ''' Adds one parameter per field, named "p" plus the field name, with the field's SQL type and
    ''' its Value_Save result. Nullable is the opposite of Not_Null. Because Value_Save runs here,
    ''' attachment fields delete and write their rows while the parameters are being built, before
    ''' the caller runs its own insert or update. An exception is shown through Error_Box and ends
    ''' the loop, and the parameters already added stay in xPa.
    ''' </summary>
    Public Sub S_Data(ByRef xPa As Data.Databank.RALVELIN_ParametrCollection)
        Try
            For i As Integer = 0 To xFilde.Length - 1


                xPa.Add("p" & xFilde(i).Name, xFilde(i).SQL_Type.Type, Value_Save(xFilde(i)), IIf(xFilde(i).SQL_Type.Not_Null, False, True))

            Next
        Catch ex As Exception
            Mdl_Public.E_Error.Error_Box(ex)
        End Try

    End Sub

    Public Function S_Insert(ByVal IS_Select As Boolean) As String
        Dim SPara As String = ""
        For i As Integer = 0 To xFilde.Length - 1
            If IS_Select Then
                SPara += "," & xFilde(i).Name
            Else
                SPara += ",@p" & xFilde(i).Name
            End If
        Next
        Return Mid(SPara, 2)
    End Function

    Public Function S_Update() As String
        Dim SPara As String = ""
        For i As Integer = 0 To xFilde.Length - 1
            SPara += "," & xFilde(i).Name & "=@p" & xFilde(i).Name
        Next
        Return Mid(SPara, 2)
    End Function

#End Region
End Class
