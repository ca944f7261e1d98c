''' <summary>
''' Picture box with a tool strip: open a picture file, clear it, and scan (shown with Scan_Visible;
''' no scanner driver is to be had here, so it reports that none is attached). Z_Load_Byte and
''' Z_Save_Byte move the picture to and from the record's bytes.
''' </summary>
Public Class Z_Pic
    Inherits UserControl

    Private ReadOnly PIC As New PictureBox
    Private ReadOnly TS As New ToolStrip
    Private ReadOnly cmd_Open As New ToolStripButton("انتخاب تصویر")
    Private ReadOnly cmd_Clear As New ToolStripButton("حذف تصویر")
    Private ReadOnly cmd_Scan As New ToolStripButton("اسکن")

    Public Sub New()
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        PIC.Dock = DockStyle.Fill
        PIC.SizeMode = PictureBoxSizeMode.Zoom
        TS.Dock = DockStyle.Bottom
        TS.GripStyle = ToolStripGripStyle.Hidden
        TS.Items.AddRange({cmd_Open, cmd_Clear, cmd_Scan})
        cmd_Scan.Visible = False
        Me.Controls.Add(PIC)
        Me.Controls.Add(TS)
        AddHandler cmd_Open.Click, AddressOf Open_Click
        AddHandler cmd_Clear.Click, Sub(s, e) Image = Nothing
        AddHandler cmd_Scan.Click, Sub(s, e) Mdl_Public.E_Error.MDL_MsgBox("اسکنری به این رایانه وصل نیست", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Exclamation, cmd_Scan.Text)
    End Sub

    Public Property Image As Image
        Get
            Return PIC.Image
        End Get
        Set(ByVal value As Image)
            PIC.Image = value
        End Set
    End Property

    Public Property Scan_Visible As Boolean
        Get
            Return cmd_Scan.Visible
        End Get
        Set(ByVal value As Boolean)
            cmd_Scan.Visible = value
        End Set
    End Property

    ''' <summary>How the tool strip's buttons show: text, image or both.</summary>
    Public Property DisplayStyle As ToolStripItemDisplayStyle
        Get
            Return cmd_Open.DisplayStyle
        End Get
        Set(ByVal value As ToolStripItemDisplayStyle)
            For Each B As ToolStripItem In TS.Items
                B.DisplayStyle = value
            Next
        End Set
    End Property

    ''' <summary>The picture stored in a record's bytes; Nothing or DBNull clears it.</summary>
    Public Sub Z_Load_Byte(ByVal Data As Object)
        If Data Is Nothing OrElse IsDBNull(Data) Then Image = Nothing : Return
        Dim B() As Byte = CType(Data, Byte())
        If B.Length = 0 Then Image = Nothing : Return
        Using MS As New IO.MemoryStream(B)
            Image = New Bitmap(Image.FromStream(MS))
        End Using
    End Sub

    ''' <summary>The picture (xImage, else the one shown) as PNG bytes; Nothing when there is none.</summary>
    Public Function Z_Save_Byte(Optional ByVal xImage As Image = Nothing) As Byte()
        If xImage Is Nothing Then xImage = Image
        If xImage Is Nothing Then Return Nothing
        Using MS As New IO.MemoryStream
            xImage.Save(MS, Imaging.ImageFormat.Png)
            Return MS.ToArray
        End Using
    End Function

    ''' <summary>A copy of the picture whose longer side is Size pixels; Nothing when there is none.</summary>
    Public Function Save_Thumb(ByVal Size As Integer) As Image
        If Image Is Nothing Then Return Nothing
        Dim Scale As Double = Size / Math.Max(Image.Width, Image.Height)
        Return New Bitmap(Image, Math.Max(1, CInt(Image.Width * Scale)), Math.Max(1, CInt(Image.Height * Scale)))
    End Function

    ''' <summary>False, with the "empty field" message, while there is no picture.</summary>
    Public Function Check_Validate() As Boolean
        If Image IsNot Nothing Then Return True
        Return Empty_Field(Me, Nothing)
    End Function

    Private Sub Open_Click(ByVal sender As Object, ByVal e As EventArgs)
        Using OFD As New OpenFileDialog
            OFD.Filter = "Images|*.jpg;*.jpeg;*.png;*.bmp;*.gif|*.*|*.*"
            If OFD.ShowDialog(Me.FindForm) <> DialogResult.OK Then Return
            Z_Load_Byte(IO.File.ReadAllBytes(OFD.FileName))
        End Using
    End Sub
End Class
