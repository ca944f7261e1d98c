Imports System.Management
Imports NovinAfzar

''' <summary>
''' Every license operation is routed to one back end, picked by _Stru_Lock. Dir_Lock must run first
''' to load the configuration from Lock.lock. Check_Lock_Force must then create the matching
''' back-end object. After that, the public dispatch methods forward to whichever object was
''' created.
''' </summary>
Public Class E_Lock

    ''' <summary>
    ''' These numbers are what Dir_Lock reads from and writes to Lock.lock as the first field. They
    ''' are Server 0, Client 1, Tiny_Local 2, Tiny_Net 3, ARM_Local 4, ARM_Net 5, CPU_Lock 9, Demo
    ''' 10 and Server_Shobe 20. Renumbering would make existing files select a different mode.
    ''' </summary>
    Enum xNoe_Lock
        Server = 0
        Client
        Tiny_Local
        Tiny_Net
        ARM_Local
        ARM_Net
        CPU_Lock = 9
        Demo
        Server_Shobe = 20
    End Enum
    ''' <summary>
    ''' The numeric values are Kheyrie 100, Sarresid 101, Khazane 102, Salary 103, Amval 105, CRM
    ''' 110 and Rezvan 200. They go into the encrypted text of HDD_Lock_Encrypt and into the
    ''' Demo_Lock arithmetic. Changing any of them invalidates codes already issued for that
    ''' product.
    ''' </summary>
    Enum xNoe_Software
        Kheyrie = 100
        Sarresid
        Khazane
        Salary
        Amval = 105
        CRM = 110
        Rezvan = 200
    End Enum
    Public E_Error As RALVELIN.Error.RALVELIN_Error
    Public E_Public As RALVELIN.Public.Poblic
    Public E_Date As New RALVELIN.Public._Date
    ''' <summary>
    ''' Used here only for ConvStringToDelimiteredString: once in the constructor for _Lock_Pass,
    ''' and again in GetEncryption.
    ''' </summary>
    Private HardLock_ForTest As New NovinAfzar.clsHIDLock
    ''' <summary>
    ''' _Lock_Text and _Lock_Pass are set once in the constructor and handed to the Cls_H_Lock and
    ''' Cls_N_Lock constructors in Check_Lock_Force.
    ''' </summary>
    Private _Lock_Text As String
    Private _Lock_Pass As String
    Private _Stru_Soft As xNoe_Software
    Private _Stru_Lock As xNoe_Lock
    '------------------
    Private _Cls_Hard_Lock As Cls_H_Lock
    Private _Cls_Net_Lock As Cls_N_Lock
    Private _Cls_Tiny_Lock As Cls_Tiny
    Private _Cls_Arm_Lock As HardLockClient
    '------------------
    Private _HOST As String
    Private _PROXY_PORT As Integer
    Private _SERIAL_NET_LOCK As String
    '-----------------------------
    Public cSN_CPU As String
    Public cDemo As String

    ''' <summary>
    ''' Several paths write this field: Check_Server_Lock, Check_Tiny_Lock, HDD_Lock_Check,
    ''' Demo_Check and the Server_Shobe branch. Check_Date_Lock reads it back through Lock_Date.
    ''' </summary>
    Private _lock_Date As String

    ''' <summary>
    ''' Returns the stored lock date in slash form, or Nothing when none is stored.
    ''' </summary>
    Public Function Lock_Date() As String
        Dim dt As String = Nothing
        If Me._lock_Date = vbNullString Then Return Nothing
        ' Len applied to the Double that Val returns gives its storage size, 8. So this branch
        ' runs for any 8-character value, and the result is always 10 characters. For example,
        ' "14020105" becomes "1402/01/05".
        If Len(Me._lock_Date) = Len(Val(Me._lock_Date)) Then
            dt = Microsoft.VisualBasic.Left(Me._lock_Date, 4) & "/" & _
                  Microsoft.VisualBasic.Mid(Me._lock_Date, 5, 2) & "/" & _
                 Microsoft.VisualBasic.Right(Me._lock_Date, 2)
        Else
            dt = Me._lock_Date
        End If

        ' If the last five characters equal the fixed marker, the text is cut to its first five
        ' characters plus five fixed filler characters. The result is still 10 characters long.
        If Microsoft.VisualBasic.Right(dt, 5) = Chr(37) & Chr(37) & Chr(37) & Chr(37) & Chr(37) Then
            dt = Microsoft.VisualBasic.Left(dt, 5) & Chr(30) & Chr(30) & Chr(30) & Chr(30) & Chr(30)
            Return dt
        Else
            Return dt
        End If
    End Function

    ''' <summary>
    ''' Stores the shared error and public helpers. Every message box goes through E_Error, and all
    ''' encryption and decryption of codes goes through E_Public.
    ''' </summary>
    Sub New(ByVal E_Error As RALVELIN.Error.RALVELIN_Error, ByVal E_Public As RALVELIN.Public.Poblic)
        _Lock_Text = "RALVELIN.Company.Program.Developer"
        _Lock_Pass = HardLock_ForTest.ConvStringToDelimiteredString("RALVELIN.Company.Program.Developer", 16, ";")
        Me.E_Public = E_Public
        Me.E_Error = E_Error
    End Sub
    ''' <summary>
    ''' Returns the lock serial list for the current mode. CPU_Lock and Demo return a one-element
    ''' array holding the stored cSN_CPU or cDemo text. Server_Shobe returns the decrypted
    ''' Code_Server_Shobe. A missing array or an empty first element both become Nothing, so callers
    ''' only need to test for Nothing.
    ''' </summary>
    Public Function Load_Hard_Locks(Optional ByVal Code_Server_Shobe As String = Nothing) As String()
        Dim mp_ As String()
        Select Case Me._Stru_Lock
            Case E_Lock.xNoe_Lock.Server
                mp_ = Me._Cls_Hard_Lock.Load_Hard_Locks()
            Case E_Lock.xNoe_Lock.Client
                mp_ = Me._Cls_Net_Lock.Load_Hard_Locks()
            Case E_Lock.xNoe_Lock.Tiny_Local, E_Lock.xNoe_Lock.Tiny_Net
                mp_ = Me._Cls_Tiny_Lock.Load_Hard_Locks()
            Case E_Lock.xNoe_Lock.ARM_Local, E_Lock.xNoe_Lock.ARM_Net
                mp_ = Me._Cls_Arm_Lock.Load_Hard_Locks(True)

            Case E_Lock.xNoe_Lock.CPU_Lock
                ReDim mp_(0)
                mp_(0) = Me.cSN_CPU
            Case E_Lock.xNoe_Lock.Demo
                ReDim mp_(0)
                mp_(0) = Me.cDemo
            Case E_Lock.xNoe_Lock.Server_Shobe
                If Code_Server_Shobe = vbNullString Then Return Nothing
                ReDim mp_(0)
                mp_(0) = Me.E_Public.Mdl_DecryptStr(Code_Server_Shobe, "RALVELIN.Company")
            Case Else
                Return Nothing
        End Select
        If mp_ Is Nothing Then Return Nothing
        If mp_(0) = vbNullString Then Return Nothing
        Return mp_

    End Function
    ''' <summary>
    ''' Reads lock memory, by default characters 0 to 400. CPU_Lock, Demo and Server_Shobe have no
    ''' back end and return Nothing.
    ''' </summary>
    Public Function Get_STR(Optional ByVal DataStart As Integer = 0, Optional ByVal DataLen As Integer = 400) As String
        Dim str As String = Nothing
        Select Case Me._Stru_Lock
            Case E_Lock.xNoe_Lock.Server
                str = Me._Cls_Hard_Lock.Get_STR(DataStart, DataLen)
            Case E_Lock.xNoe_Lock.Client
                str = Me._Cls_Net_Lock.Get_STR(DataStart, DataLen)
            Case E_Lock.xNoe_Lock.Tiny_Local, E_Lock.xNoe_Lock.Tiny_Net
                str = Me._Cls_Tiny_Lock.Get_STR(DataStart, DataLen)
            Case E_Lock.xNoe_Lock.ARM_Local, E_Lock.xNoe_Lock.ARM_Net
                str = Me._Cls_Arm_Lock.Get_STR(DataStart, DataLen)

            Case E_Lock.xNoe_Lock.Server_Shobe
        End Select
        Return str
    End Function
    ''' <summary>
    ''' Writes to lock memory only when LenData is exactly 5457, which is what both renewal paths
    ''' pass. Any other value returns True without writing anything. Start_Line is the zero-based
    ''' position passed straight to the back end.
    ''' </summary>
    Public Function Set_STR(ByVal strData As String, ByVal LenData As Integer, Optional ByVal Start_Line As Integer = 0) As Boolean
        Dim str As String = Nothing
        If Not LenData = 5457 Then Return True
        Select Case Me._Stru_Lock
            Case E_Lock.xNoe_Lock.Server
                str = Me._Cls_Hard_Lock.Set_STR(strData, Start_Line)
            Case E_Lock.xNoe_Lock.Client
                str = Me._Cls_Net_Lock.Set_STR(strData, Start_Line)
            Case E_Lock.xNoe_Lock.Tiny_Local, E_Lock.xNoe_Lock.Tiny_Net
                str = Me._Cls_Tiny_Lock.Set_STR(strData, Start_Line)
            Case E_Lock.xNoe_Lock.ARM_Local, E_Lock.xNoe_Lock.ARM_Net
                str = Me._Cls_Arm_Lock.Set_STR(strData, Start_Line)

            Case E_Lock.xNoe_Lock.Server_Shobe
        End Select
        Return str
    End Function
    ''' <summary>
    ''' Zero repetitions return Nothing before any back end is touched. The data is first converted
    ''' to its delimited form, which GetDecryption does not do. Convert.ToUInt16 throws
    ''' OverflowException for negative values or values above 65535.
    ''' </summary>
    Public Function GetEncryption(ByVal txtCData As String, ByVal txtRepetition As Integer) As String
        If txtRepetition = 0 Then Return Nothing
        Dim NewData As String = Me.HardLock_ForTest.ConvStringToDelimiteredString(txtCData, 16, ";")
        Dim NewRepetition As String = System.Convert.ToUInt16(txtRepetition)
        Dim mret As String
        Select Case Me._Stru_Lock
            Case E_Lock.xNoe_Lock.Server
                mret = Me._Cls_Hard_Lock.GetEncryption(NewData, NewRepetition)
            Case E_Lock.xNoe_Lock.Client
                mret = Me._Cls_Net_Lock.GetEncryption(NewData, NewRepetition)
            Case E_Lock.xNoe_Lock.Tiny_Local, E_Lock.xNoe_Lock.Tiny_Net
                mret = Me._Cls_Tiny_Lock.GetEncryption(NewData, NewRepetition)
            Case E_Lock.xNoe_Lock.ARM_Local, E_Lock.xNoe_Lock.ARM_Net
                mret = Me._Cls_Arm_Lock.GetEncryption(NewData, NewRepetition)

            Case E_Lock.xNoe_Lock.Server_Shobe
            Case Else
                mret = Nothing
        End Select
        Return mret
    End Function
    ''' <summary>
    ''' The input is passed through unchanged, unlike GetEncryption. The same UInt16 range rule
    ''' applies to txtRepetition.
    ''' </summary>
    Public Function GetDecryption(ByVal txtCData As String, ByVal txtRepetition As Integer) As String
        If txtRepetition = 0 Then Return Nothing
        Dim NewRepetition As String = System.Convert.ToUInt16(txtRepetition)
        Dim mret As String
        Select Case Me._Stru_Lock
            Case E_Lock.xNoe_Lock.Server
                mret = Me._Cls_Hard_Lock.GetDecryption(txtCData, NewRepetition)
            Case E_Lock.xNoe_Lock.Client
                mret = Me._Cls_Net_Lock.GetDecryption(txtCData, NewRepetition)
            Case E_Lock.xNoe_Lock.Tiny_Local, E_Lock.xNoe_Lock.Tiny_Net
                mret = Me._Cls_Tiny_Lock.GetDecryption(txtCData, NewRepetition)
            Case E_Lock.xNoe_Lock.ARM_Local, E_Lock.xNoe_Lock.ARM_Net
                mret = Me._Cls_Arm_Lock.GetDecryption(txtCData, NewRepetition)
            Case E_Lock.xNoe_Lock.Server_Shobe
            Case Else
                mret = Nothing
        End Select
        Return mret

    End Function
    ''' <summary>
    ''' Reports whether the active back end sees its lock. Check_Server_Lock and Check_Tiny_Lock
    ''' both abort on False. Modes without a back end report False.
    ''' </summary>
    Public Function GetStatus() As Boolean
        Dim mret As Boolean
        Select Case Me._Stru_Lock
            Case E_Lock.xNoe_Lock.Server
                mret = Me._Cls_Hard_Lock.GetStatus()
            Case E_Lock.xNoe_Lock.Client
                mret = Me._Cls_Net_Lock.GetStatus()
            Case E_Lock.xNoe_Lock.Tiny_Local, E_Lock.xNoe_Lock.Tiny_Net
                mret = Me._Cls_Tiny_Lock.GetStatus()
            Case E_Lock.xNoe_Lock.ARM_Local, E_Lock.xNoe_Lock.ARM_Net
                mret = Me._Cls_Arm_Lock.GetStatus()

            Case E_Lock.xNoe_Lock.Server_Shobe
            Case Else
                mret = False
        End Select
        Return mret
    End Function
    ''' <summary>
    ''' Takes the first entry of Load_Hard_Locks. With no Code_Server_Shobe, the Server_Shobe mode
    ''' gives Nothing.
    ''' </summary>
    Public Function GetSerial(Optional ByVal Code_Server_Shobe As String = Nothing) As String
        Dim ar() As String = Load_Hard_Locks(Code_Server_Shobe)
        If ar Is Nothing Then Return Nothing
        If ar.Length = 0 Then Return Nothing
        Return ar(0)
    End Function
    ''' <summary>
    ''' Callers in the network modes treat a result of 0 as a failed connection. Modes without a
    ''' back end return 0.
    ''' </summary>
    Public Function Get_Network() As Integer
        Dim mret As Integer
        Select Case Me._Stru_Lock
            Case E_Lock.xNoe_Lock.Server
                mret = Me._Cls_Hard_Lock.GetNetwork()
            Case E_Lock.xNoe_Lock.Client
                mret = Me._Cls_Net_Lock.GetNetwork()
            Case E_Lock.xNoe_Lock.Tiny_Local, E_Lock.xNoe_Lock.Tiny_Net
                mret = Me._Cls_Tiny_Lock.GetNetwork()
            Case E_Lock.xNoe_Lock.ARM_Local, E_Lock.xNoe_Lock.ARM_Net
                mret = Me._Cls_Arm_Lock.GetNetwork()
            Case E_Lock.xNoe_Lock.Server_Shobe
            Case Else
                mret = 0
                Return mret
        End Select
        Return mret
    End Function
    ''' <summary>
    ''' Called by the check methods when GetStatus fails; it releases the active back end's session.
    ''' </summary>
    Public Sub Logout()
        Select Case Me._Stru_Lock
            Case E_Lock.xNoe_Lock.Server
                Me._Cls_Hard_Lock.Logout()
            Case E_Lock.xNoe_Lock.Client
                Me._Cls_Net_Lock.Logout()
            Case E_Lock.xNoe_Lock.Tiny_Local, E_Lock.xNoe_Lock.Tiny_Net
                Me._Cls_Tiny_Lock.Logout()
            Case E_Lock.xNoe_Lock.ARM_Local, E_Lock.xNoe_Lock.ARM_Net
                Me._Cls_Arm_Lock.Logout()
            Case E_Lock.xNoe_Lock.Server_Shobe
        End Select
    End Sub

    ''' <summary>
    ''' Writes Lock.lock in binary on file number 105, starting with a fixed header and then
    ''' semicolon-separated fields. _Stru_Lock is not among the fields written. On an exception the
    ''' error is shown and False is returned.
    ''' </summary>
    Public Function Convert_To_Shobe() As Boolean
        Try
            FileOpen(105, "Lock.lock", OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)
            FilePut(105, "RALVELIN_LOCK", , False)
            FilePut(105, Me._HOST & ";", , False)
            FilePut(105, Me._PROXY_PORT & ";", , False)
            FilePut(105, Me._SERIAL_NET_LOCK & ";", , False)
            FilePut(105, Me.cSN_CPU & ";", , False)
            FilePut(105, Me.cDemo & ";", , False)
            FileClose(105)
            Return True
        Catch ex As Exception
            Me.E_Error.Error_Box(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Loads the six configuration fields from Lock.lock, read in order by Input, which splits on
    ''' commas. With no file (error 53), the frm_Lock dialog collects the values; they are saved
    ''' comma-separated and the read restarts at L0. If the dialog is not confirmed, the function
    ''' ends with its default False.
    ''' </summary>
    Public Function Dir_Lock(ByVal Date_Update As String, ByVal cNoe_Software As xNoe_Software) As Boolean
        On Error GoTo L1
L0:
        FileOpen(100, "Lock.lock", OpenMode.Input, OpenAccess.Default, OpenShare.Shared)
        Input(100, _Stru_Lock)
        Input(100, _HOST)
        Input(100, _PROXY_PORT)
        Input(100, _SERIAL_NET_LOCK)
        Input(100, cSN_CPU)
        Input(100, cDemo)
        ' Normalizes the demo code to numeric text. For example, "120abc" becomes "120" and "abc"
        ' becomes "0". This lets Demo_Check's CDbl accept it.
        cDemo = Val(cDemo)
        FileClose(100)
        If Me._HOST.ToUpper = AppInfo.ProductInfo.ProductIdentity.Name.ToUpper Then
        End If
        Return True

L1:
        If Err.Number = 53 Then

            Dim h As New frm_Lock(Me, Date_Update, cNoe_Software)

            If h.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me._Stru_Lock = h.Noe_lock
                Me._HOST = h.cHost
                Me._PROXY_PORT = h.cPort
                Me.cSN_CPU = h.txtSN.Text
                Me.cDemo = h.txtDemo.Text
                Me._SERIAL_NET_LOCK = h.SerialLockID
                h.Dispose()
                ' FileClose with no arguments closes every open file, releasing handle 100 left
                ' open by the failed read before the file is reopened for writing.
                FileClose()
                FileOpen(101, "Lock.lock", OpenMode.Binary, OpenAccess.Default, OpenShare.Shared)
                FilePut(101, Me._Stru_Lock & ",")
                FilePut(101, Me._HOST & ",")
                FilePut(101, Me._PROXY_PORT & ",")
                FilePut(101, Me._SERIAL_NET_LOCK & ",")
                FilePut(101, Me.cSN_CPU & ",")
                FilePut(101, Me.cDemo & ",")
                FileClose(101)
                GoTo L0
            End If
        ElseIf Err.Number = 62 Then
            FileClose()
            FileOpen(101, "Lock.lock", OpenMode.Binary, OpenAccess.Default, OpenShare.Shared)
            FilePut(101, Me._Stru_Lock & ",")
            FilePut(101, Me._HOST & ",")
            FilePut(101, Me._PROXY_PORT & ",")
            FilePut(101, Me._SERIAL_NET_LOCK & ",")
            FilePut(101, Me.cSN_CPU & ",")
            FilePut(101, Me.cDemo & ",")
            FileClose(101)
            GoTo L0
        End If
    End Function

    ''' <summary>
    ''' When Min exceeds Max, Max becomes twice Min; for example, Min 10 and Max 5 yield a value
    ''' from 10 to 19. Random.Next excludes its upper bound and takes Integer arguments, so Long
    ''' values outside the Integer range throw.
    ''' </summary>
    Public Function Get_Random(Optional ByVal Min As Long = 1, Optional ByVal Max As Long = 99889988) As Long
        If Min > Max Then Max = Min * 2
        Dim C As New Random
        Get_Random = C.Next(Min, Max)

    End Function
    ''' <summary>
    ''' Describes where the lock lives. Server mode gives the net lock serial. Client, Tiny_Net and
    ''' ARM_Net give "host/port", for example "srv/3000". Every other mode gives Nothing.
    ''' </summary>
    Public Function Server_Lock() As String
        Select Case Me._Stru_Lock
            Case E_Lock.xNoe_Lock.Server
                Return Me._SERIAL_NET_LOCK
            Case E_Lock.xNoe_Lock.Client
                Return Me._HOST & "/" & Me._PROXY_PORT
            Case E_Lock.xNoe_Lock.Tiny_Net
                Return Me._HOST & "/" & Me._PROXY_PORT
            Case E_Lock.xNoe_Lock.ARM_Net
                Return Me._HOST & "/" & Me._PROXY_PORT
            Case Else
                Return Nothing
        End Select
    End Function
    ''' <summary>
    ''' An empty Date_Update becomes "111" so the later string comparisons have a value. Dir_Lock's
    ''' result is ignored, and the forced check always runs with IS_xDate False, so the date check
    ''' follows.
    ''' </summary>
    Public Function Check_Lock(ByVal cNoe_Software As xNoe_Software, ByVal Date_Update As String, ByRef IS_Terial As Boolean, Optional ByVal Code_Server_Shobe As String = Nothing) As Boolean
        If Date_Update = vbNullString Then Date_Update = "111"
        Me.Dir_Lock(Date_Update, cNoe_Software)
        Check_Lock = Check_Lock_Force(cNoe_Software, Date_Update, IS_Terial, False, Code_Server_Shobe)
    End Function
    ''' <summary>
    ''' The first Select builds and primes the back end for the mode. The second Select validates
    ''' it. IS_Terial is only ever set to True, in Demo mode. IS_xDate True skips Check_Date_Lock,
    ''' which is how Check_Date_Lock's own recursive calls avoid looping back into it.
    ''' </summary>
    Public Function Check_Lock_Force(ByVal cNoe_Software As xNoe_Software, ByVal Date_Update As String, ByRef IS_Terial As Boolean, Optional ByVal IS_xDate As Boolean = False, Optional ByVal Code_Server_Shobe As String = Nothing) As Boolean
        Select Case Me._Stru_Lock
            Case E_Lock.xNoe_Lock.Server
                Me._Cls_Hard_Lock = New Cls_H_Lock(Me.E_Error, Me._Lock_Text, Me._Lock_Pass, Me._SERIAL_NET_LOCK)
                Me._Cls_Hard_Lock.Load_Hard_Locks()

            Case E_Lock.xNoe_Lock.Client
                Me._Cls_Net_Lock = New Cls_N_Lock(Me.E_Error, Me._Lock_Text, Me._Lock_Pass, Me._HOST, Me._PROXY_PORT)
                Me._Cls_Net_Lock.Load_Hard_Locks()

            Case E_Lock.xNoe_Lock.Tiny_Local
                Me._Cls_Tiny_Lock = New Cls_Tiny(Me.E_Error)
                Me._Cls_Tiny_Lock.Load_Hard_Locks()
            Case E_Lock.xNoe_Lock.Tiny_Net
                Me._Cls_Tiny_Lock = New Cls_Tiny(Me.E_Error, Me._HOST, Me._PROXY_PORT)
                Me._Cls_Tiny_Lock.Load_Hard_Locks()

            Case E_Lock.xNoe_Lock.ARM_Local
                Me._Cls_Arm_Lock = New HardLockClient(Me.E_Error)
                Me._Cls_Arm_Lock.Load_Hard_Locks(True)
            Case E_Lock.xNoe_Lock.ARM_Net
                Me._Cls_Arm_Lock = New HardLockClient(Me.E_Error, Me._HOST, Me._PROXY_PORT)
                Me._Cls_Arm_Lock.Load_Hard_Locks(True)

            ' Server_Shobe has no hardware object; it is validated purely from Code_Server_Shobe
            ' in the second Select.
            Case E_Lock.xNoe_Lock.Server_Shobe
        End Select

        Select Case Me._Stru_Lock
            Case E_Lock.xNoe_Lock.Server, E_Lock.xNoe_Lock.Client
                Check_Lock_Force = Check_Server_Lock(cNoe_Software, Date_Update)
            Case E_Lock.xNoe_Lock.Tiny_Local, E_Lock.xNoe_Lock.Tiny_Net, E_Lock.xNoe_Lock.ARM_Local, E_Lock.xNoe_Lock.ARM_Net
                Check_Lock_Force = Check_Tiny_Lock(cNoe_Software, Date_Update)

            ' The encrypted cSN_CPU must decrypt to this product, this machine's processor ID and
            ' a date not earlier than Date_Update.
            Case E_Lock.xNoe_Lock.CPU_Lock
                Dim cpusn = Get_CPU_SN()
                Check_Lock_Force = HDD_Lock_Check(cNoe_Software, cpusn, Me.cSN_CPU, Date_Update)
            Case E_Lock.xNoe_Lock.Demo
                ' The demo code is compared with the code computed for Date_Update, using demo
                ' factor 1.
                If Demo_Check(cNoe_Software, Date_Update, Me.cDemo, 1) Then
                    E_Error.MDL_MsgBox("نسخه نمایشی نرم افزار", 1, , 0)
                    IS_Terial = True
                    Check_Lock_Force = True
                Else
                    E_Error.MDL_MsgBox("مدت زمان استفاده از نسخه نمایشی به پایان رسیده است", 2, "پایان مدت استفاده", 0)
                    Return False
                End If
            Case E_Lock.xNoe_Lock.Server_Shobe
                ' Success only requires that the supplied code decrypts to non-empty text. That
                ' text becomes the lock date checked by Check_Date_Lock.
                If Code_Server_Shobe = vbNullString Then Return False
                Dim DataRand As String = Me.E_Public.Mdl_EncryptStr("RALVELIN", "RALVELIN.Company")
                Dim DataRandDec As String = Me.E_Public.Mdl_DecryptStr(Code_Server_Shobe, "RALVELIN.Company")
                Check_Lock_Force = True
                If DataRandDec = vbNullString Then Check_Lock_Force = False
                Me._lock_Date = DataRandDec
        End Select
        ' A back end that failed, or a mode that matched no case, leaves the function value False
        ' and stops here.
        If Check_Lock_Force = False Then Return False
        If IS_xDate = False Then
            Return Check_Date_Lock(cNoe_Software, Date_Update)
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' x is the number of days from now until the lock date, after Mdl_Date_To_Miladi converts it
    ''' using "/" as the separator. The cases are tested in order. Above 420 forces a renewal check.
    ''' 8 to 420 passes silently. Negative asks the user. 0 to 7 shows the remaining days; for
    ''' example, x = 5 displays 5.
    ''' </summary>
    Public Function Check_Date_Lock(ByVal cNoe_Software As xNoe_Software, ByVal Date_Update As String) As Boolean
        Dim x As Long = DateDiff(DateInterval.Day, Now, Me.E_Date.Mdl_Date_To_Miladi(Me.Lock_Date, "/"))
        Select Case x
            Case Is > 420
                Me.E_Error.MDL_MsgBox("تاریخ فعلی کامپیوتر بیشتر از " & Me.Lock_Date & " می باشد، لطفا در تنظیمات ویندوزتاریخ را کوچکتر نمایید", 2, "خطا", 0)
                ' Re-runs the check with Date_Update one day after the lock date and IS_xDate
                ' True. The "lock date earlier than Date_Update" test in Check_Server_Lock or
                ' Check_Tiny_Lock therefore fires and opens frm_Date, without re-entering this
                ' method.
                Check_Date_Lock = Check_Lock_Force(cNoe_Software, Me.E_Date.Mdl_Date_Add(Me.Lock_Date, 1), False, True)
                Return Check_Date_Lock
            Case Is > 7
            Case Is < 0
                If Me.E_Error.MDL_MsgBox("تاریخ فعلی کامپیوتر کوچکتر می باشد ، آیا می خواهید بطور اتوماتیک تاریخ بروز شود؟", 4, "خطا", 0) = MsgBoxResult.Yes Then
                    Check_Date_Lock = Check_Lock_Force(cNoe_Software, Me.E_Date.Mdl_Date_Add(Me.Lock_Date, 1), False, True)
                    Return Check_Date_Lock
                Else
                    ' When the user declines, only CPU_Lock and Demo fail. Every other mode falls
                    ' through to True.
                    Select Case Me._Stru_Lock
                        Case E_Lock.xNoe_Lock.CPU_Lock, E_Lock.xNoe_Lock.Demo
                            Return False
                    End Select
                End If
            Case Else
                Me.E_Error.MDL_MsgBox("تعداد روزهای باقیمانده" & CStr(x) & "", 1, "خطا", 0)
        End Select
        Check_Date_Lock = True
        Return Check_Date_Lock
    End Function
    ''' <summary>
    ''' The lock memory holds one 50-character slot per product: a 40-character signature at 1, 51,
    ''' 101 … 301, and an 8-character date at slot start plus 42, which is x. For Salary, the
    ''' signature starts at 101 and the date at 143. A product not listed leaves x at 0, and Mid
    ''' then throws.
    ''' </summary>
    Private Function Check_Server_Lock(ByVal cNoe_Software As xNoe_Software, ByVal Date_Update As String) As Boolean
        Dim Server_date As String = ""
        Dim Password_Access As Boolean = False
        Dim x As Integer
        Dim IS_OK As Boolean
        If Me.GetStatus = False Then
            Me.Logout()
            Me.E_Error.MDL_MsgBox("لطفا لوکهای سیستمی خود را جهت اطمینان در درگاههای سیستمی و دسترسی به پورت USB بررسی کنید", 2, "خطا", 0)
            Return False
        End If
        Server_date = Me.Get_STR(0, 400)
        Select Case cNoe_Software
            Case E_Lock.xNoe_Software.CRM
                If Mid(Server_date, 1, 40) = Mid("RALVELIN.Company.Program.Developer", 1, 40) Then Password_Access = True
                x = 43
            Case E_Lock.xNoe_Software.Sarresid
                If Mid(Server_date, 51, 40) = Mid("RALVELIN.Company.Program.Developer", 1, 40) Then Password_Access = True
                x = 93
            Case E_Lock.xNoe_Software.Salary
                If Mid(Server_date, 101, 40) = Mid("RALVELIN.Company.Program.Developer", 1, 40) Then Password_Access = True
                x = 143
            Case E_Lock.xNoe_Software.Khazane
                If Mid(Server_date, 151, 40) = Mid("RALVELIN.Company.Program.Developer", 1, 40) Then Password_Access = True
                x = 193
            Case E_Lock.xNoe_Software.Kheyrie
                If Mid(Server_date, 201, 40) = Mid("RALVELIN.Company.Program.Developer", 1, 40) Then Password_Access = True
                x = 243
            Case E_Lock.xNoe_Software.Rezvan
                If Mid(Server_date, 251, 40) = Mid("RALVELIN.Company.Program.Developer", 1, 40) Then Password_Access = True
                x = 293
            Case E_Lock.xNoe_Software.Amval
                If Mid(Server_date, 301, 40) = Mid("RALVELIN.Company.Program.Developer", 1, 40) Then Password_Access = True
                x = 343
        End Select
        ' The 8 date characters are taken raw, then replaced by Lock_Date's 10-character slash
        ' form. The ordinal string comparison with Date_Update below relies on that form, for
        ' example "1402/05/01" < "1402/06/01".
        _lock_Date = Mid(Server_date, x, 8)
        _lock_Date = Me.Lock_Date
        ' The network check runs only in Client mode and only after the signature matched. A
        ' Get_Network result of 0 rejects an otherwise valid lock.
        If Me._Stru_Lock = E_Lock.xNoe_Lock.Client And Password_Access = True Then
            Dim p = Me.Get_Network()
            If p = 0 Then
                Me.E_Error.MDL_MsgBox("کاربر گرامی شما مشکل ارتباطی دارید" & vbCrLf & "شما باید برای انجام عملیات با مرکز اطلاع رسانی تماس بگیرید", 2, "خطا", 0)
                Return False
            End If
        End If
        If Password_Access = False Then
            Me.E_Error.MDL_MsgBox("قفل سخت افزاری نامعتبر می باشد" & vbCrLf & "جهت اطلاعات بیشتر با شرکت سازنده تماس بگیرید.", 2, "خطا", 0)
            Return False
        End If

        ' An expired date opens frm_Date with the old date, the requested date and the lock
        ' serial. If IS_OK ends True, SN_Date is written over the date field at zero-based
        ' position x - 1, for example 142 for Salary. If not, the check fails.
        If (_lock_Date < Date_Update) And (Date_Update <> vbNullString) Then
            Me.E_Error.MDL_MsgBox("Server Date>شروع تمدید اشتراک رایانه از این تاریخ بطور اتوماتیک" & vbCrLf & "جهت اطلاعات بیشتر با مرکز تماس حاصل فرمایید", 2, "خطا", 0)
            Dim SN_Date As String = Nothing

            Dim mmv As New frm_Date(_lock_Date, Date_Update, Me.GetSerial(Nothing), IS_OK, SN_Date)
            If IS_OK Then
                Me.Set_STR(SN_Date, 5457, x - 1)
            Else
                Password_Access = False
            End If
        End If
        Return Password_Access
    End Function

    ''' <summary>
    ''' Same flow as Check_Server_Lock, but with a compact layout. The 8-character date comes first
    ''' for every product, and a 10-character signature sits at 20, 30 … 80 per product. The date is
    ''' read before the product is matched, so an unlisted product does not throw here.
    ''' </summary>
    Private Function Check_Tiny_Lock(ByVal cNoe_Software As xNoe_Software, ByVal Date_Update As String) As Boolean

        Dim Server_date As String = ""
        Dim Password_Access As Boolean = False
        Dim IS_OK As Boolean
        If Me.GetStatus = False Then
            Me.Logout()
            Me.E_Error.MDL_MsgBox("لطفا لوکهای سیستمی خود را جهت اطمینان در درگاههای سیستمی و دسترسی به پورت USB بررسی کنید", 2, "خطا", 0)
            Return False
        End If
        Server_date = Me.Get_STR(0, 400)
        _lock_Date = Mid(Server_date, 1, 8)
        _lock_Date = Me.Lock_Date

        Select Case cNoe_Software
            Case E_Lock.xNoe_Software.CRM
                If Mid(Server_date, 20, 10) = Mid("RALVELIN.Company.Program.Developer", 1, 10) Then Password_Access = True
            Case E_Lock.xNoe_Software.Sarresid
                If Mid(Server_date, 30, 10) = Mid("RALVELIN.Company.Program.Developer", 1, 10) Then Password_Access = True
            Case E_Lock.xNoe_Software.Salary
                If Mid(Server_date, 40, 10) = Mid("RALVELIN.Company.Program.Developer", 1, 10) Then Password_Access = True
            Case E_Lock.xNoe_Software.Khazane
                If Mid(Server_date, 50, 10) = Mid("RALVELIN.Company.Program.Developer", 1, 10) Then Password_Access = True
            Case E_Lock.xNoe_Software.Kheyrie
                If Mid(Server_date, 60, 10) = Mid("RALVELIN.Company.Program.Developer", 1, 10) Then Password_Access = True
            Case E_Lock.xNoe_Software.Rezvan
                If Mid(Server_date, 70, 10) = Mid("RALVELIN.Company.Program.Developer", 1, 10) Then Password_Access = True
            Case E_Lock.xNoe_Software.Amval
                If Mid(Server_date, 80, 10) = Mid("RALVELIN.Company.Program.Developer", 1, 10) Then Password_Access = True
        End Select
        ' Only Tiny_Net and ARM_Net check the network, and only after the signature matched. The
        ' local variants skip it.
        If (Me._Stru_Lock = E_Lock.xNoe_Lock.Tiny_Net Or Me._Stru_Lock = E_Lock.xNoe_Lock.ARM_Net) And Password_Access = True Then
            Dim p = Me.Get_Network()
            If p = 0 Then
                Me.E_Error.MDL_MsgBox("کاربر گرامی شما مشکل ارتباطی دارید" & vbCrLf & "شما باید برای انجام عملیات با مرکز اطلاع رسانی تماس بگیرید", 2, "خطا", 0)
                Return False
            End If
        End If
        If Password_Access = False Then
            Me.E_Error.MDL_MsgBox("قفل سخت افزاری نامعتبر می باشد" & vbCrLf & "جهت اطلاعات بیشتر با شرکت سازنده تماس بگیرید.", 2, "خطا", 0)
            Return False
        End If

        If (_lock_Date < Date_Update) And (Date_Update <> vbNullString) Then
            Me.E_Error.MDL_MsgBox("Server Date>شروع تمدید اشتراک رایانه از این تاریخ بطور اتوماتیک" & vbCrLf & "جهت اطلاعات بیشتر با مرکز تماس حاصل فرمایید", 2, "خطا", 0)
            Dim SN_Date As String = Nothing
            Dim mmv As New frm_Date(_lock_Date, Date_Update, Me.GetSerial(Nothing), IS_OK, SN_Date)
            If IS_OK Then
                ' Renewal rewrites the new date together with everything from character 9 onward,
                ' so the signatures are preserved. The write starts at position 1.
                Me.Set_STR(SN_Date & Mid(Server_date, 9), 5457, 1)
            Else
                Password_Access = False
            End If
        End If
        Return Password_Access
    End Function
    ''' <summary>
    ''' Takes the Model text of the first disk drive WMI returns, keeps its last 10 characters
    ''' without spaces, and keeps only the leading number. For example, a model ending in
    ''' "0987654321" gives "987654321". Any exception, including a model shorter than 10 characters,
    ''' returns the fixed fallback text.
    ''' </summary>
    Public Function Get_Lock_Hard() As String
        Dim mp_ As String
        Try
            Dim moSearcher As ManagementObjectSearcher = _
            New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
            Dim moReturnCollection As ManagementObjectCollection = _
            moSearcher.Get
            Dim moItem As ManagementObject
            Dim sHDID As String = ""


            For Each moItem In moReturnCollection
                sHDID = moItem("Model").ToString()
                Exit For
            Next moItem

            sHDID = sHDID.Substring(sHDID.Length - 10).Replace(" ", "")
            mp_ = Val(sHDID)

        Catch ex As Exception
            mp_ = "RALVELINUnderSystem"
        End Try
        Return mp_
    End Function
    ''' <summary>
    ''' Concatenates ProcessorId from every processor WMI reports, so multi-socket machines give a
    ''' longer ID. WMI errors are swallowed. If nothing was collected, the machine name is used
    ''' instead, so the result is never empty.
    ''' </summary>
    Public Function Get_CPU_SN() As String
        Dim mp_ As String = String.Empty
        Dim al_ As String = String.Empty
        Try
            Dim wmi As New ManagementObjectSearcher("root\CIMV2", "SELECT ProcessorId FROM Win32_Processor")
            For Each mj As ManagementBaseObject In wmi.Get()
                Dim mc As ManagementObject = CType(mj, ManagementObject)
                al_ += mc("ProcessorId")
            Next
        Catch ex As Exception
        End Try
        mp_ = al_
        If String.IsNullOrEmpty(mp_) Then
            mp_ = Environment.MachineName
        End If
        Return mp_
    End Function
    ''' <summary>
    ''' Encrypts "product;cpu;date" with a fixed key. HDD_Lock_Check must use the same key and the
    ''' same field order; for example, CRM gives "110;…;…".
    ''' </summary>
    Public Function HDD_Lock_Encrypt(ByVal cNoe_Software As xNoe_Software, ByVal CPU_SN As String, ByVal Date_Valid As String) As String

        Return Me.E_Public.Mdl_EncryptStr(cNoe_Software & ";" & CPU_SN & ";" & Date_Valid, "ralvelin.Company")
    End Function
    ''' <summary>
    ''' Fails on an empty or undecryptable code, on anything other than exactly three fields, on a
    ''' product number mismatch, or on a CPU ID that is not identical. On a match, the decrypted
    ''' date is stored as the lock date and must not sort before Date_Valid in an ordinal string
    ''' comparison.
    ''' </summary>
    Public Function HDD_Lock_Check(ByVal cNoe_Software As xNoe_Software, ByVal CPU_SN As String, ByVal ENC_SN As String, ByVal Date_Valid As String) As Boolean
        If ENC_SN = vbNullString Then Return False
        Dim DES_SN = Me.E_Public.Mdl_DecryptStr(ENC_SN, "ralvelin.Company")
        If DES_SN = vbNullString Then Return False
        Dim SN() As String = Split(DES_SN, ";")
        If SN Is Nothing Then Return False
        If SN.Length <> 3 Then Return False
        If Not Val(SN(0)) = cNoe_Software Then Return False
        If Not SN(1) = CPU_SN Then Return False
        Me._lock_Date = Replace(SN(2), "RALVELIN.Company", "")
        Date_Valid = Date_Valid.Replace("RALVELIN.Company", "")
        If Me._lock_Date < Replace(Date_Valid, "RALVELIN.Company", "") Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Computes (product + Val(date)) × 1680 × product × factor − 3 × factor. For example, CRM
    ''' (110), date "111" and factor 1 give 221 × 184800 − 3 = 40840797. Val stops at the first
    ''' non-digit, so "1403/01/01" contributes 1403.
    ''' </summary>
    Public Function Demo_Lock(ByVal cNoe_Software As xNoe_Software, ByVal Date_Valid As String, Optional txtDemoCode As Long = 1) As String
        Dim tmp As Long
        tmp = cNoe_Software + Val(Replace(Date_Valid, "RALVELIN.Company", ""))
        tmp = tmp * 1680 * cNoe_Software * Val(txtDemoCode)
        tmp = tmp - Val(txtDemoCode) * 3

        Return CStr(tmp)
    End Function
    ''' <summary>
    ''' Inverts Demo_Lock. For example, (40840797 + 3) / 184800 = 221, and 221 − 110 = 111. The
    ''' division result is rounded when stored into the Long, so codes that are not exact multiples
    ''' give a rounded date.
    ''' </summary>
    Public Function Demo_Date(ByVal cNoe_Software As xNoe_Software, ByVal Date_Demo As String, Optional txtDemoCode As Long = 1) As String
        Dim tmp As Long
        tmp = Val(Date_Demo)
        tmp = tmp + Val(txtDemoCode) * 3
        tmp = tmp / (1680 * cNoe_Software * Val(txtDemoCode))
        tmp = tmp - cNoe_Software
        Return CStr(tmp)
    End Function
    ''' <summary>
    ''' Any demo code at or above the code computed for Date_Valid is accepted, and its decoded date
    ''' becomes the lock date. CDbl throws if txt_Demo is not numeric; Dir_Lock's Val normalization
    ''' keeps cDemo numeric.
    ''' </summary>
    Public Function Demo_Check(ByVal cNoe_Software As xNoe_Software, ByVal Date_Valid As String, ByVal txt_Demo As String, Optional txtDemoCode As Long = 1) As Boolean
        If (CDbl(txt_Demo) >= Val(Demo_Lock(cNoe_Software, Date_Valid, txtDemoCode))) = True Then
            Me._lock_Date = Demo_Date(cNoe_Software, txt_Demo, txtDemoCode)
            Return True
        End If
        Return False
    End Function

End Class
