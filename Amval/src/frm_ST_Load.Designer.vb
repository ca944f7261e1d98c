<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ST_Load
    Inherits RALVELIN.Tools.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ST_Load))
        Me.txtVaziat = New RALVELIN.Tools.Textbox()
        Me.txtGroh = New RALVELIN.Tools.Textbox()
        Me.txt_GET_Vaziat = New RALVELIN.Tools.Textbox()
        Me.txt_Estehlak = New RALVELIN.Tools.Textbox()
        Me.txt_PR_View_Faktor = New RALVELIN.Tools.Textbox()
        Me.txt_PR_View_Tahvil = New RALVELIN.Tools.Textbox()
        Me.txt_PR_Sanad = New RALVELIN.Tools.Textbox()
        Me.txt_Makan = New RALVELIN.Tools.Textbox()
        Me.txt_Check_Amval = New RALVELIN.Tools.Textbox()
        Me.txt_V_Jamdar = New RALVELIN.Tools.Textbox()
        Me.txt_PR_View_Enteghal = New RALVELIN.Tools.Textbox()
        Me.txt_PR_View_Tamir = New RALVELIN.Tools.Textbox()
        Me.txt_PR_View_Afzayesh = New RALVELIN.Tools.Textbox()
        Me.txt_PR_View_Forosh = New RALVELIN.Tools.Textbox()
        Me.txt_H_Name_Hesab = New RALVELIN.Tools.Textbox()
        Me.txt_Split_Hesab = New RALVELIN.Tools.Textbox()
        Me.txt_Get_Price_END = New RALVELIN.Tools.Textbox()
        Me.txt_Max_Sanad = New RALVELIN.Tools.Textbox()
        Me.txt_Get_Pelak = New RALVELIN.Tools.Textbox()
        Me.txt_PR_View_Estehlak = New RALVELIN.Tools.Textbox()
        Me.txt_V_Ghardesh = New RALVELIN.Tools.Textbox()
        Me.txt_Get_Price_Z = New RALVELIN.Tools.Textbox()
        Me.txt_PR_View_Zayeat = New RALVELIN.Tools.Textbox()
        Me.SuspendLayout()
        '
        'txtVaziat
        '
        Me.txtVaziat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtVaziat.IS_NextFocus = True
        Me.txtVaziat.IS_No_Clear = True
        Me.txtVaziat.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txtVaziat.IS_Validate = False
        Me.txtVaziat.Location = New System.Drawing.Point(12, 27)
        Me.txtVaziat.Multiline = True
        Me.txtVaziat.Name = "txtVaziat"
        Me.txtVaziat.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtVaziat.Size = New System.Drawing.Size(507, 21)
        Me.txtVaziat.TabIndex = 0
        Me.txtVaziat.Text = resources.GetString("txtVaziat.Text")
        Me.txtVaziat.Value = CType(resources.GetString("txtVaziat.Value"), Object)
        '
        'txtGroh
        '
        Me.txtGroh.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGroh.IS_NextFocus = True
        Me.txtGroh.IS_No_Clear = True
        Me.txtGroh.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txtGroh.IS_Validate = False
        Me.txtGroh.Location = New System.Drawing.Point(12, 54)
        Me.txtGroh.Multiline = True
        Me.txtGroh.Name = "txtGroh"
        Me.txtGroh.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtGroh.Size = New System.Drawing.Size(507, 21)
        Me.txtGroh.TabIndex = 1
        Me.txtGroh.Text = resources.GetString("txtGroh.Text")
        Me.txtGroh.Value = CType(resources.GetString("txtGroh.Value"), Object)
        '
        'txt_GET_Vaziat
        '
        Me.txt_GET_Vaziat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_GET_Vaziat.IS_NextFocus = True
        Me.txt_GET_Vaziat.IS_No_Clear = True
        Me.txt_GET_Vaziat.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_GET_Vaziat.IS_Validate = False
        Me.txt_GET_Vaziat.Location = New System.Drawing.Point(12, 357)
        Me.txt_GET_Vaziat.Multiline = True
        Me.txt_GET_Vaziat.Name = "txt_GET_Vaziat"
        Me.txt_GET_Vaziat.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_GET_Vaziat.Size = New System.Drawing.Size(507, 21)
        Me.txt_GET_Vaziat.TabIndex = 2
        Me.txt_GET_Vaziat.Text = resources.GetString("txt_GET_Vaziat.Text")
        Me.txt_GET_Vaziat.Value = CType(resources.GetString("txt_GET_Vaziat.Value"), Object)
        '
        'txt_Estehlak
        '
        Me.txt_Estehlak.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Estehlak.IS_NextFocus = True
        Me.txt_Estehlak.IS_No_Clear = True
        Me.txt_Estehlak.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_Estehlak.IS_Validate = False
        Me.txt_Estehlak.Location = New System.Drawing.Point(12, 441)
        Me.txt_Estehlak.Multiline = True
        Me.txt_Estehlak.Name = "txt_Estehlak"
        Me.txt_Estehlak.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_Estehlak.Size = New System.Drawing.Size(507, 21)
        Me.txt_Estehlak.TabIndex = 3
        Me.txt_Estehlak.Text = resources.GetString("txt_Estehlak.Text")
        Me.txt_Estehlak.Value = CType(resources.GetString("txt_Estehlak.Value"), Object)
        '
        'txt_PR_View_Faktor
        '
        Me.txt_PR_View_Faktor.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_PR_View_Faktor.IS_NextFocus = True
        Me.txt_PR_View_Faktor.IS_No_Clear = True
        Me.txt_PR_View_Faktor.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_PR_View_Faktor.IS_Validate = False
        Me.txt_PR_View_Faktor.Location = New System.Drawing.Point(12, 93)
        Me.txt_PR_View_Faktor.Multiline = True
        Me.txt_PR_View_Faktor.Name = "txt_PR_View_Faktor"
        Me.txt_PR_View_Faktor.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_PR_View_Faktor.Size = New System.Drawing.Size(507, 21)
        Me.txt_PR_View_Faktor.TabIndex = 4
        Me.txt_PR_View_Faktor.Text = resources.GetString("txt_PR_View_Faktor.Text")
        Me.txt_PR_View_Faktor.Value = CType(resources.GetString("txt_PR_View_Faktor.Value"), Object)
        '
        'txt_PR_View_Tahvil
        '
        Me.txt_PR_View_Tahvil.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_PR_View_Tahvil.IS_NextFocus = True
        Me.txt_PR_View_Tahvil.IS_No_Clear = True
        Me.txt_PR_View_Tahvil.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_PR_View_Tahvil.IS_Validate = False
        Me.txt_PR_View_Tahvil.Location = New System.Drawing.Point(12, 120)
        Me.txt_PR_View_Tahvil.Multiline = True
        Me.txt_PR_View_Tahvil.Name = "txt_PR_View_Tahvil"
        Me.txt_PR_View_Tahvil.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_PR_View_Tahvil.Size = New System.Drawing.Size(507, 21)
        Me.txt_PR_View_Tahvil.TabIndex = 5
        Me.txt_PR_View_Tahvil.Text = resources.GetString("txt_PR_View_Tahvil.Text")
        Me.txt_PR_View_Tahvil.Value = CType(resources.GetString("txt_PR_View_Tahvil.Value"), Object)
        '
        'txt_PR_Sanad
        '
        Me.txt_PR_Sanad.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_PR_Sanad.IS_NextFocus = True
        Me.txt_PR_Sanad.IS_No_Clear = True
        Me.txt_PR_Sanad.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_PR_Sanad.IS_Validate = False
        Me.txt_PR_Sanad.Location = New System.Drawing.Point(12, 469)
        Me.txt_PR_Sanad.Multiline = True
        Me.txt_PR_Sanad.Name = "txt_PR_Sanad"
        Me.txt_PR_Sanad.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_PR_Sanad.Size = New System.Drawing.Size(507, 21)
        Me.txt_PR_Sanad.TabIndex = 6
        Me.txt_PR_Sanad.Text = resources.GetString("txt_PR_Sanad.Text")
        Me.txt_PR_Sanad.Value = CType(resources.GetString("txt_PR_Sanad.Value"), Object)
        '
        'txt_Makan
        '
        Me.txt_Makan.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Makan.IS_NextFocus = True
        Me.txt_Makan.IS_No_Clear = True
        Me.txt_Makan.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_Makan.IS_Validate = False
        Me.txt_Makan.Location = New System.Drawing.Point(12, 147)
        Me.txt_Makan.Multiline = True
        Me.txt_Makan.Name = "txt_Makan"
        Me.txt_Makan.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_Makan.Size = New System.Drawing.Size(507, 21)
        Me.txt_Makan.TabIndex = 7
        Me.txt_Makan.Text = resources.GetString("txt_Makan.Text")
        Me.txt_Makan.Value = CType(resources.GetString("txt_Makan.Value"), Object)
        '
        'txt_Check_Amval
        '
        Me.txt_Check_Amval.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Check_Amval.IS_NextFocus = True
        Me.txt_Check_Amval.IS_No_Clear = True
        Me.txt_Check_Amval.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_Check_Amval.IS_Validate = False
        Me.txt_Check_Amval.Location = New System.Drawing.Point(12, 174)
        Me.txt_Check_Amval.Multiline = True
        Me.txt_Check_Amval.Name = "txt_Check_Amval"
        Me.txt_Check_Amval.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_Check_Amval.Size = New System.Drawing.Size(507, 21)
        Me.txt_Check_Amval.TabIndex = 8
        Me.txt_Check_Amval.Text = resources.GetString("txt_Check_Amval.Text")
        Me.txt_Check_Amval.Value = CType(resources.GetString("txt_Check_Amval.Value"), Object)
        '
        'txt_V_Jamdar
        '
        Me.txt_V_Jamdar.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_V_Jamdar.IS_NextFocus = True
        Me.txt_V_Jamdar.IS_No_Clear = True
        Me.txt_V_Jamdar.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_V_Jamdar.IS_Validate = False
        Me.txt_V_Jamdar.Location = New System.Drawing.Point(12, 201)
        Me.txt_V_Jamdar.Multiline = True
        Me.txt_V_Jamdar.Name = "txt_V_Jamdar"
        Me.txt_V_Jamdar.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_V_Jamdar.Size = New System.Drawing.Size(507, 21)
        Me.txt_V_Jamdar.TabIndex = 9
        Me.txt_V_Jamdar.Text = resources.GetString("txt_V_Jamdar.Text")
        Me.txt_V_Jamdar.Value = CType(resources.GetString("txt_V_Jamdar.Value"), Object)
        '
        'txt_PR_View_Enteghal
        '
        Me.txt_PR_View_Enteghal.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_PR_View_Enteghal.IS_NextFocus = True
        Me.txt_PR_View_Enteghal.IS_No_Clear = True
        Me.txt_PR_View_Enteghal.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_PR_View_Enteghal.IS_Validate = False
        Me.txt_PR_View_Enteghal.Location = New System.Drawing.Point(12, 228)
        Me.txt_PR_View_Enteghal.Multiline = True
        Me.txt_PR_View_Enteghal.Name = "txt_PR_View_Enteghal"
        Me.txt_PR_View_Enteghal.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_PR_View_Enteghal.Size = New System.Drawing.Size(507, 21)
        Me.txt_PR_View_Enteghal.TabIndex = 10
        Me.txt_PR_View_Enteghal.Text = resources.GetString("txt_PR_View_Enteghal.Text")
        Me.txt_PR_View_Enteghal.Value = CType(resources.GetString("txt_PR_View_Enteghal.Value"), Object)
        '
        'txt_PR_View_Tamir
        '
        Me.txt_PR_View_Tamir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_PR_View_Tamir.IS_NextFocus = True
        Me.txt_PR_View_Tamir.IS_No_Clear = True
        Me.txt_PR_View_Tamir.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_PR_View_Tamir.IS_Validate = False
        Me.txt_PR_View_Tamir.Location = New System.Drawing.Point(12, 255)
        Me.txt_PR_View_Tamir.Multiline = True
        Me.txt_PR_View_Tamir.Name = "txt_PR_View_Tamir"
        Me.txt_PR_View_Tamir.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_PR_View_Tamir.Size = New System.Drawing.Size(507, 21)
        Me.txt_PR_View_Tamir.TabIndex = 11
        Me.txt_PR_View_Tamir.Text = resources.GetString("txt_PR_View_Tamir.Text")
        Me.txt_PR_View_Tamir.Value = CType(resources.GetString("txt_PR_View_Tamir.Value"), Object)
        '
        'txt_PR_View_Afzayesh
        '
        Me.txt_PR_View_Afzayesh.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_PR_View_Afzayesh.IS_NextFocus = True
        Me.txt_PR_View_Afzayesh.IS_No_Clear = True
        Me.txt_PR_View_Afzayesh.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_PR_View_Afzayesh.IS_Validate = False
        Me.txt_PR_View_Afzayesh.Location = New System.Drawing.Point(12, 282)
        Me.txt_PR_View_Afzayesh.Multiline = True
        Me.txt_PR_View_Afzayesh.Name = "txt_PR_View_Afzayesh"
        Me.txt_PR_View_Afzayesh.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_PR_View_Afzayesh.Size = New System.Drawing.Size(507, 21)
        Me.txt_PR_View_Afzayesh.TabIndex = 12
        Me.txt_PR_View_Afzayesh.Text = resources.GetString("txt_PR_View_Afzayesh.Text")
        Me.txt_PR_View_Afzayesh.Value = CType(resources.GetString("txt_PR_View_Afzayesh.Value"), Object)
        '
        'txt_PR_View_Forosh
        '
        Me.txt_PR_View_Forosh.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_PR_View_Forosh.IS_NextFocus = True
        Me.txt_PR_View_Forosh.IS_No_Clear = True
        Me.txt_PR_View_Forosh.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_PR_View_Forosh.IS_Validate = False
        Me.txt_PR_View_Forosh.Location = New System.Drawing.Point(12, 309)
        Me.txt_PR_View_Forosh.Multiline = True
        Me.txt_PR_View_Forosh.Name = "txt_PR_View_Forosh"
        Me.txt_PR_View_Forosh.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_PR_View_Forosh.Size = New System.Drawing.Size(507, 21)
        Me.txt_PR_View_Forosh.TabIndex = 13
        Me.txt_PR_View_Forosh.Text = resources.GetString("txt_PR_View_Forosh.Text")
        Me.txt_PR_View_Forosh.Value = CType(resources.GetString("txt_PR_View_Forosh.Value"), Object)
        '
        'txt_H_Name_Hesab
        '
        Me.txt_H_Name_Hesab.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_H_Name_Hesab.IS_NextFocus = True
        Me.txt_H_Name_Hesab.IS_No_Clear = True
        Me.txt_H_Name_Hesab.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_H_Name_Hesab.IS_Validate = False
        Me.txt_H_Name_Hesab.Location = New System.Drawing.Point(12, 385)
        Me.txt_H_Name_Hesab.Multiline = True
        Me.txt_H_Name_Hesab.Name = "txt_H_Name_Hesab"
        Me.txt_H_Name_Hesab.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_H_Name_Hesab.Size = New System.Drawing.Size(507, 21)
        Me.txt_H_Name_Hesab.TabIndex = 14
        Me.txt_H_Name_Hesab.Text = resources.GetString("txt_H_Name_Hesab.Text")
        Me.txt_H_Name_Hesab.Value = CType(resources.GetString("txt_H_Name_Hesab.Value"), Object)
        '
        'txt_Split_Hesab
        '
        Me.txt_Split_Hesab.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Split_Hesab.IS_NextFocus = True
        Me.txt_Split_Hesab.IS_No_Clear = True
        Me.txt_Split_Hesab.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_Split_Hesab.IS_Validate = False
        Me.txt_Split_Hesab.Location = New System.Drawing.Point(12, 413)
        Me.txt_Split_Hesab.Multiline = True
        Me.txt_Split_Hesab.Name = "txt_Split_Hesab"
        Me.txt_Split_Hesab.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_Split_Hesab.Size = New System.Drawing.Size(507, 21)
        Me.txt_Split_Hesab.TabIndex = 15
        Me.txt_Split_Hesab.Text = resources.GetString("txt_Split_Hesab.Text")
        Me.txt_Split_Hesab.Value = CType(resources.GetString("txt_Split_Hesab.Value"), Object)
        '
        'txt_Get_Price_END
        '
        Me.txt_Get_Price_END.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Get_Price_END.IS_NextFocus = True
        Me.txt_Get_Price_END.IS_No_Clear = True
        Me.txt_Get_Price_END.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_Get_Price_END.IS_Validate = False
        Me.txt_Get_Price_END.Location = New System.Drawing.Point(12, 497)
        Me.txt_Get_Price_END.Multiline = True
        Me.txt_Get_Price_END.Name = "txt_Get_Price_END"
        Me.txt_Get_Price_END.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_Get_Price_END.Size = New System.Drawing.Size(507, 21)
        Me.txt_Get_Price_END.TabIndex = 16
        Me.txt_Get_Price_END.Text = resources.GetString("txt_Get_Price_END.Text")
        Me.txt_Get_Price_END.Value = CType(resources.GetString("txt_Get_Price_END.Value"), Object)
        '
        'txt_Max_Sanad
        '
        Me.txt_Max_Sanad.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Max_Sanad.IS_NextFocus = True
        Me.txt_Max_Sanad.IS_No_Clear = True
        Me.txt_Max_Sanad.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_Max_Sanad.IS_Validate = False
        Me.txt_Max_Sanad.Location = New System.Drawing.Point(12, 524)
        Me.txt_Max_Sanad.Multiline = True
        Me.txt_Max_Sanad.Name = "txt_Max_Sanad"
        Me.txt_Max_Sanad.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_Max_Sanad.Size = New System.Drawing.Size(507, 21)
        Me.txt_Max_Sanad.TabIndex = 17
        Me.txt_Max_Sanad.Text = "ALTER Function [dbo].[Max_Sanad]() RETURNS int AS BEGIN declare @Code int Select @" & _
            "Code = isnull(MAX(Code_S)+1,1) From RENBEBEX_Maly_1_93.dbo.HS_Sanad return @Code end"
        Me.txt_Max_Sanad.Value = "ALTER Function [dbo].[Max_Sanad]() RETURNS int AS BEGIN declare @Code int Select @" & _
            "Code = isnull(MAX(Code_S)+1,1) From RENBEBEX_Maly_1_93.dbo.HS_Sanad return @Code end"
        '
        'txt_Get_Pelak
        '
        Me.txt_Get_Pelak.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Get_Pelak.IS_NextFocus = True
        Me.txt_Get_Pelak.IS_No_Clear = True
        Me.txt_Get_Pelak.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_Get_Pelak.IS_Validate = False
        Me.txt_Get_Pelak.Location = New System.Drawing.Point(12, 551)
        Me.txt_Get_Pelak.Multiline = True
        Me.txt_Get_Pelak.Name = "txt_Get_Pelak"
        Me.txt_Get_Pelak.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_Get_Pelak.Size = New System.Drawing.Size(507, 21)
        Me.txt_Get_Pelak.TabIndex = 18
        Me.txt_Get_Pelak.Text = resources.GetString("txt_Get_Pelak.Text")
        Me.txt_Get_Pelak.Value = CType(resources.GetString("txt_Get_Pelak.Value"), Object)
        '
        'txt_PR_View_Estehlak
        '
        Me.txt_PR_View_Estehlak.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_PR_View_Estehlak.IS_NextFocus = True
        Me.txt_PR_View_Estehlak.IS_No_Clear = True
        Me.txt_PR_View_Estehlak.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_PR_View_Estehlak.IS_Validate = False
        Me.txt_PR_View_Estehlak.Location = New System.Drawing.Point(12, 575)
        Me.txt_PR_View_Estehlak.Multiline = True
        Me.txt_PR_View_Estehlak.Name = "txt_PR_View_Estehlak"
        Me.txt_PR_View_Estehlak.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_PR_View_Estehlak.Size = New System.Drawing.Size(507, 21)
        Me.txt_PR_View_Estehlak.TabIndex = 19
        Me.txt_PR_View_Estehlak.Text = resources.GetString("txt_PR_View_Estehlak.Text")
        Me.txt_PR_View_Estehlak.Value = CType(resources.GetString("txt_PR_View_Estehlak.Value"), Object)
        '
        'txt_V_Ghardesh
        '
        Me.txt_V_Ghardesh.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_V_Ghardesh.IS_NextFocus = True
        Me.txt_V_Ghardesh.IS_No_Clear = True
        Me.txt_V_Ghardesh.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_V_Ghardesh.IS_Validate = False
        Me.txt_V_Ghardesh.Location = New System.Drawing.Point(12, 602)
        Me.txt_V_Ghardesh.Multiline = True
        Me.txt_V_Ghardesh.Name = "txt_V_Ghardesh"
        Me.txt_V_Ghardesh.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_V_Ghardesh.Size = New System.Drawing.Size(507, 21)
        Me.txt_V_Ghardesh.TabIndex = 20
        Me.txt_V_Ghardesh.Text = resources.GetString("txt_V_Ghardesh.Text")
        Me.txt_V_Ghardesh.Value = CType(resources.GetString("txt_V_Ghardesh.Value"), Object)
        '
        'txt_Get_Price_Z
        '
        Me.txt_Get_Price_Z.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Get_Price_Z.IS_NextFocus = True
        Me.txt_Get_Price_Z.IS_No_Clear = True
        Me.txt_Get_Price_Z.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_Get_Price_Z.IS_Validate = False
        Me.txt_Get_Price_Z.Location = New System.Drawing.Point(12, 626)
        Me.txt_Get_Price_Z.Multiline = True
        Me.txt_Get_Price_Z.Name = "txt_Get_Price_Z"
        Me.txt_Get_Price_Z.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_Get_Price_Z.Size = New System.Drawing.Size(507, 21)
        Me.txt_Get_Price_Z.TabIndex = 21
        Me.txt_Get_Price_Z.Text = resources.GetString("txt_Get_Price_Z.Text")
        Me.txt_Get_Price_Z.Value = CType(resources.GetString("txt_Get_Price_Z.Value"), Object)
        '
        'txt_PR_View_Zayeat
        '
        Me.txt_PR_View_Zayeat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_PR_View_Zayeat.IS_NextFocus = True
        Me.txt_PR_View_Zayeat.IS_No_Clear = True
        Me.txt_PR_View_Zayeat.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric
        Me.txt_PR_View_Zayeat.IS_Validate = False
        Me.txt_PR_View_Zayeat.Location = New System.Drawing.Point(12, 332)
        Me.txt_PR_View_Zayeat.Multiline = True
        Me.txt_PR_View_Zayeat.Name = "txt_PR_View_Zayeat"
        Me.txt_PR_View_Zayeat.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_PR_View_Zayeat.Size = New System.Drawing.Size(507, 21)
        Me.txt_PR_View_Zayeat.TabIndex = 22
        Me.txt_PR_View_Zayeat.Text = resources.GetString("txt_PR_View_Zayeat.Text")
        Me.txt_PR_View_Zayeat.Value = CType(resources.GetString("txt_PR_View_Zayeat.Value"), Object)
        '
        'frm_ST_Load
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 29.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(531, 659)
        Me.Controls.Add(Me.txt_PR_View_Zayeat)
        Me.Controls.Add(Me.txt_Get_Price_Z)
        Me.Controls.Add(Me.txt_V_Ghardesh)
        Me.Controls.Add(Me.txt_PR_View_Estehlak)
        Me.Controls.Add(Me.txt_Get_Pelak)
        Me.Controls.Add(Me.txt_Max_Sanad)
        Me.Controls.Add(Me.txt_Get_Price_END)
        Me.Controls.Add(Me.txt_Split_Hesab)
        Me.Controls.Add(Me.txt_H_Name_Hesab)
        Me.Controls.Add(Me.txt_PR_View_Forosh)
        Me.Controls.Add(Me.txt_PR_View_Afzayesh)
        Me.Controls.Add(Me.txt_PR_View_Tamir)
        Me.Controls.Add(Me.txt_PR_View_Enteghal)
        Me.Controls.Add(Me.txt_V_Jamdar)
        Me.Controls.Add(Me.txt_Check_Amval)
        Me.Controls.Add(Me.txt_Makan)
        Me.Controls.Add(Me.txt_PR_Sanad)
        Me.Controls.Add(Me.txt_PR_View_Tahvil)
        Me.Controls.Add(Me.txt_PR_View_Faktor)
        Me.Controls.Add(Me.txt_Estehlak)
        Me.Controls.Add(Me.txt_GET_Vaziat)
        Me.Controls.Add(Me.txtGroh)
        Me.Controls.Add(Me.txtVaziat)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_ST_Load"
        Me.Text = "frmLoad"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtVaziat As RALVELIN.Tools.Textbox
    Friend WithEvents txtGroh As RALVELIN.Tools.Textbox
    Friend WithEvents txt_GET_Vaziat As RALVELIN.Tools.Textbox
    Friend WithEvents txt_Estehlak As RALVELIN.Tools.Textbox
    Friend WithEvents txt_PR_View_Faktor As RALVELIN.Tools.Textbox
    Friend WithEvents txt_PR_View_Tahvil As RALVELIN.Tools.Textbox
    Friend WithEvents txt_PR_Sanad As RALVELIN.Tools.Textbox
    Friend WithEvents txt_Makan As RALVELIN.Tools.Textbox
    Friend WithEvents txt_Check_Amval As RALVELIN.Tools.Textbox
    Friend WithEvents txt_V_Jamdar As RALVELIN.Tools.Textbox
    Friend WithEvents txt_PR_View_Enteghal As RALVELIN.Tools.Textbox
    Friend WithEvents txt_PR_View_Tamir As RALVELIN.Tools.Textbox
    Friend WithEvents txt_PR_View_Afzayesh As RALVELIN.Tools.Textbox
    Friend WithEvents txt_PR_View_Forosh As RALVELIN.Tools.Textbox
    Friend WithEvents txt_H_Name_Hesab As RALVELIN.Tools.Textbox
    Friend WithEvents txt_Split_Hesab As RALVELIN.Tools.Textbox
    Friend WithEvents txt_Get_Price_END As RALVELIN.Tools.Textbox
    Friend WithEvents txt_Max_Sanad As RALVELIN.Tools.Textbox
    Friend WithEvents txt_Get_Pelak As RALVELIN.Tools.Textbox
    Friend WithEvents txt_PR_View_Estehlak As RALVELIN.Tools.Textbox
    Friend WithEvents txt_V_Ghardesh As RALVELIN.Tools.Textbox
    Friend WithEvents txt_Get_Price_Z As RALVELIN.Tools.Textbox
    Friend WithEvents txt_PR_View_Zayeat As RALVELIN.Tools.Textbox
End Class
