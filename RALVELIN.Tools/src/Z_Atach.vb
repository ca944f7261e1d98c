''' <summary>
''' Attachment list: files added from disk (or loaded from the record with Load_Atach) are listed by
''' name; they can be removed, or opened through a temporary copy. File_Atachs holds them for the
''' program to save; each File_Atach zips its bytes (with a password when one is given).
''' </summary>
Public Class Z_Atach
    Inherits UserControl

    Public Enum Noe_Type
        Other = 0
        Image = 1
    End Enum

    ''' <summary>One attached file and its bytes.</summary>
    Public Structure File_Atach
        Public FileName As String
        ''' <summary>Where the file came from (the program also keeps the row's id in it).</summary>
        Public FilePath As String
        Public FileType As Noe_Type
        ''' <summary>True when the file came from the record (already saved).</summary>
        Public IS_SQL_Saves As Boolean
        Public FileByte() As Byte

        ''' <summary>
        ''' Takes a file from disk. With IS_No_Byte its bytes are read only when they are zipped;
        ''' otherwise they are read now.
        ''' </summary>
        Public Sub Load(ByVal Name As String, ByVal Path As String, ByVal Length As Long, ByVal IS_No_Byte As Boolean)
            FileName = Name
            FilePath = Path
            Select Case IO.Path.GetExtension(Name).ToLower
                Case ".jpg", ".jpeg", ".png", ".bmp", ".gif" : FileType = Noe_Type.Image
                Case Else : FileType = Noe_Type.Other
            End Select
            IS_SQL_Saves = False
            FileByte = If(IS_No_Byte, Nothing, IO.File.ReadAllBytes(Path))
        End Sub

        Private Function Bytes() As Byte()
            If FileByte Is Nothing AndAlso FilePath <> Nothing AndAlso IO.File.Exists(FilePath) Then FileByte = IO.File.ReadAllBytes(FilePath)
            Return FileByte
        End Function

        ''' <summary>The file zipped as one entry (AES-256 with Pass when there is one).</summary>
        Public Function ZipByte(ByVal Pass As String) As Byte()
            Using Zip As New Ionic.Zip.ZipFile(System.Text.Encoding.UTF8)
                If Pass <> Nothing Then
                    Zip.Password = Pass
                    Zip.Encryption = Ionic.Zip.EncryptionAlgorithm.WinZipAes256
                End If
                Zip.AddEntry(If(FileName, "File"), If(Bytes(), New Byte() {}))
                Using MS As New IO.MemoryStream
                    Zip.Save(MS)
                    Return MS.ToArray
                End Using
            End Using
        End Function

        ''' <summary>Takes the file's bytes back from ZipByte's result.</summary>
        Public Sub UnZipByte(ByVal Data() As Byte, ByVal Pass As String)
            Using Zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(New IO.MemoryStream(Data))
                Using MS As New IO.MemoryStream
                    Dim Entry As Ionic.Zip.ZipEntry = Zip.Entries.First
                    If Pass <> Nothing Then Entry.ExtractWithPassword(MS, Pass) Else Entry.Extract(MS)
                    FileByte = MS.ToArray
                End Using
            End Using
        End Sub
    End Structure

    Private ReadOnly lbl_Caption As New Label
    Private ReadOnly LST As New ListBox
    Private ReadOnly PNL As New FlowLayoutPanel
    Private ReadOnly cmd_Add As New Button
    Private ReadOnly cmd_Delete As New Button
    Private ReadOnly cmd_Open As New Button

    Public ReadOnly File_Atachs As New File_Atachs_Coll
    ''' <summary>Files added from disk keep only their path until they are zipped.</summary>
    Public Property Is_No_Byte As Boolean = True

    Public Sub New()
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        lbl_Caption.Dock = DockStyle.Right
        lbl_Caption.AutoSize = True
        LST.Dock = DockStyle.Fill
        LST.IntegralHeight = False
        PNL.Dock = DockStyle.Left
        PNL.AutoSize = True
        cmd_Add.Text = "+" : cmd_Delete.Text = "-" : cmd_Open.Text = "..."
        For Each B As Button In {cmd_Add, cmd_Delete, cmd_Open}
            B.Width = 30
            PNL.Controls.Add(B)
        Next
        Me.Controls.Add(LST)
        Me.Controls.Add(PNL)
        Me.Controls.Add(lbl_Caption)
        AddHandler cmd_Add.Click, AddressOf Add_Click
        AddHandler cmd_Delete.Click, AddressOf Delete_Click
        AddHandler cmd_Open.Click, AddressOf Open_Click
        AddHandler LST.DoubleClick, AddressOf Open_Click
    End Sub

    Public Property Caption As String
        Get
            Return lbl_Caption.Text
        End Get
        Set(ByVal value As String)
            lbl_Caption.Text = value
        End Set
    End Property

    ''' <summary>Replaces the list with Files; Nothing only shows File_Atachs again.</summary>
    Public Sub Load_Atach(ByVal Files() As File_Atach)
        If Files IsNot Nothing Then
            File_Atachs.Clear()
            File_Atachs.AddRange(Files)
        End If
        LST.Items.Clear()
        For Each F As File_Atach In File_Atachs
            LST.Items.Add(F.FileName)
        Next
    End Sub

    ''' <summary>False, with the "empty field" message, while no file is attached.</summary>
    Public Function Check_Validate() As Boolean
        If File_Atachs.Count > 0 Then Return True
        Return Empty_Field(LST, Caption)
    End Function

    Private Sub Add_Click(ByVal sender As Object, ByVal e As EventArgs)
        Using OFD As New OpenFileDialog
            OFD.Multiselect = True
            If OFD.ShowDialog(Me.FindForm) <> DialogResult.OK Then Return
            For Each Path As String In OFD.FileNames
                Dim F As New File_Atach
                F.Load(IO.Path.GetFileName(Path), Path, New IO.FileInfo(Path).Length, Is_No_Byte)
                File_Atachs.Add(F)
            Next
        End Using
        Load_Atach(Nothing)
    End Sub

    Private Sub Delete_Click(ByVal sender As Object, ByVal e As EventArgs)
        If LST.SelectedIndex < 0 Then Return
        File_Atachs.RemoveAt(LST.SelectedIndex)
        Load_Atach(Nothing)
    End Sub

    ''' <summary>Opens the chosen file from a copy in the temporary folder.</summary>
    Private Sub Open_Click(ByVal sender As Object, ByVal e As EventArgs)
        If LST.SelectedIndex < 0 Then Return
        Dim F As File_Atach = File_Atachs(LST.SelectedIndex)
        Dim Path As String = F.FilePath
        If F.FileByte IsNot Nothing OrElse Path = Nothing OrElse Not IO.File.Exists(Path) Then
            Path = IO.Path.Combine(IO.Path.GetTempPath, F.FileName)
            IO.File.WriteAllBytes(Path, If(F.FileByte, New Byte() {}))
        End If
        Try
            Process.Start(Path)
        Catch ex As Exception
            Mdl_Public.E_Error.Error_Box(ex, Me.FindForm)
        End Try
    End Sub
End Class

''' <summary>The files of a Z_Atach, in order.</summary>
Public Class File_Atachs_Coll
    Inherits List(Of Z_Atach.File_Atach)
End Class
