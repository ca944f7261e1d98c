''' <summary>
''' Office document of a letter. The Office viewer the product embedded (an ActiveX control) is not
''' to be had here, so this is a plain stand-in: the document is kept as bytes, opened for editing
''' in the system's own program through a temporary file, and read back from that file when saved.
''' Read_Pass and Write_Pass are kept with the document. The size button raises Z_Change_Size.
''' </summary>
Public Class Z_Office
    Inherits UserControl

    ''' <summary>The document: IsOpened once one is loaded or opened.</summary>
    Public Class Office_Document
        Friend Data() As Byte
        Friend Temp_File As String
        Public ReadOnly Property IsOpened As Boolean
            Get
                Return Data IsNot Nothing
            End Get
        End Property
    End Class

    Private ReadOnly lbl_Doc As New Label
    Private ReadOnly PNL As New FlowLayoutPanel
    Private ReadOnly cmd_New As New Button
    Private ReadOnly cmd_Open As New Button
    Private ReadOnly cmd_Size As New Button
    Private xIS_Max As Boolean

    Public ReadOnly xOffice As New Office_Document
    Public Property Read_Pass As String
    Public Property Write_Pass As String

    Public Event Z_Change_Size(ByVal IS_Max As Boolean)

    Public Sub New()
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        lbl_Doc.Dock = DockStyle.Fill
        lbl_Doc.TextAlign = ContentAlignment.MiddleCenter
        PNL.Dock = DockStyle.Top
        PNL.AutoSize = True
        cmd_New.Text = "انتخاب سند" : cmd_Open.Text = "ویرایش سند" : cmd_Size.Text = "بزرگ / کوچک"
        For Each B As Button In {cmd_New, cmd_Open, cmd_Size}
            B.AutoSize = True
            PNL.Controls.Add(B)
        Next
        Me.Controls.Add(lbl_Doc)
        Me.Controls.Add(PNL)
        AddHandler cmd_New.Click, AddressOf New_Click
        AddHandler cmd_Open.Click, AddressOf Open_Click
        AddHandler cmd_Size.Click, Sub(s, e)
                                       xIS_Max = Not xIS_Max
                                       RaiseEvent Z_Change_Size(xIS_Max)
                                   End Sub
        Show_State()
    End Sub

    ''' <summary>The document from the record's bytes; Nothing or DBNull leaves none.</summary>
    Public Sub Load_From_Byte(ByVal Data As Object)
        xOffice.Temp_File = Nothing
        xOffice.Data = If(Data Is Nothing OrElse IsDBNull(Data), Nothing, CType(Data, Byte()))
        Show_State()
    End Sub

    ''' <summary>The document's bytes, with the edits saved in its temporary file.</summary>
    Public ReadOnly Property Save_Byte As Byte()
        Get
            If xOffice.Temp_File <> Nothing AndAlso IO.File.Exists(xOffice.Temp_File) Then xOffice.Data = IO.File.ReadAllBytes(xOffice.Temp_File)
            Return xOffice.Data
        End Get
    End Property

    Private Sub Show_State()
        lbl_Doc.Text = If(xOffice.IsOpened, "سند (" & Format(xOffice.Data.Length, "#,##0") & " بایت)", "سندی انتخاب نشده است")
    End Sub

    Private Sub New_Click(ByVal sender As Object, ByVal e As EventArgs)
        Using OFD As New OpenFileDialog
            OFD.Filter = "Word|*.doc;*.docx;*.rtf|*.*|*.*"
            If OFD.ShowDialog(Me.FindForm) <> DialogResult.OK Then Return
            Load_From_Byte(IO.File.ReadAllBytes(OFD.FileName))
            xOffice.Temp_File = Nothing
        End Using
    End Sub

    Private Sub Open_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Not xOffice.IsOpened Then Return
        If xOffice.Temp_File = Nothing Then
            xOffice.Temp_File = IO.Path.Combine(IO.Path.GetTempPath, Guid.NewGuid.ToString("N") & ".docx")
            IO.File.WriteAllBytes(xOffice.Temp_File, xOffice.Data)
        End If
        Try
            Process.Start(xOffice.Temp_File)
        Catch ex As Exception
            Mdl_Public.E_Error.Error_Box(ex, Me.FindForm)
        End Try
    End Sub
End Class
