Imports RALVELIN.Public
Imports RALVELIN.Error

Namespace RALVELIN.SMS

''' <summary>
''' The SMS panel of the main window: sends one message (One_Send) or the queue, reads the inbox,
''' asks delivery and shows the credit of the default internet panel (SMS_I_Setting row 1), and keeps
''' every message in Tbl_SMS_Send / SMS_Receive. SMS_Time is the main window's one-second timer job.
''' </summary>
Public Class Z_SMS

    ''' <summary>Asks the program who a mobile is: title, name and the contact's code.</summary>
    Public Event Find_SMS_Name(Mobile As String, ByRef Onvan As String, ByRef Name As String, ByRef Code_SMS As Long)
    ''' <summary>Open the contact of a message.</summary>
    Public Event Z_Contact(Item As ZE_SMS, Code_SMS As Long)
    ''' <summary>Register a call (contact log) from a message.</summary>
    Public Event Z_Tamas(Item As ZE_SMS, Code_SMS As Long)

    Friend Engine As New SMS_INT
    ''' <summary>The placeholder lists of the message being written (One_Send's).</summary>
    Friend Items() As Magic_SMS = {}
    ''' <summary>Send type of the message being written: 0 text may change, 1 it may not, 2 no dialog.</summary>
    Friend Noe_Send As Integer
    ''' <summary>Users (comma separated codes) a sent message is copied to, chosen in frm_SMS_Event.</summary>
    Friend Copy_Users As String
    Private _SQL_User_List As String
    Private _Progress As Integer = -1
    Private Timer_Sec As Integer
    Private Tick As Integer
    Private Busy As Boolean

    Public Property SQL_User_List As String
        Get
            Return _SQL_User_List
        End Get
        Set(value As String)
            _SQL_User_List = value
        End Set
    End Property

    ''' <summary>The progress bar's value; -1 hides it.</summary>
    Public Property Z_Progress_Value As Integer
        Get
            Return _Progress
        End Get
        Set(value As Integer)
            _Progress = value
            PB_SMS.Visible = value >= 0
            PB_SMS.Value = Math.Max(0, Math.Min(100, value))
        End Set
    End Property

    Public Sub _New(E_Data As RALVELIN.Data.Databank, E_Error As RALVELIN_Error, E_Public As Poblic, E_User As User, E_Date As _Date)
        Data_Obj = E_Data
        Err_Obj = E_Error
        Pub = E_Public
        Cur_User = E_User
        Date_Obj = E_Date
        Load_Setting()
    End Sub

    ''' <summary>Reads the automatic work interval (SMS_I_Setting row 1: Timer seconds, IS_Timer) and the panel name.</summary>
    Friend Sub Load_Setting()
        Dim CR As New EMVC.Subs.Cls_SMS_I_Setting
        Timer_Sec = 0
        If Load_Record(Frm, CR, 1) AndAlso Val(Pub.Null_Load(CR.IS_Timer.Value) & "") <> 0 AndAlso Cur_User.Mdl_User_FormS("User_SMS_Timer", False) Then
            Timer_Sec = Math.Max(1, CInt(Val(Pub.Null_Load(CR.Timer.Value) & "")))
        End If
        Dim Code As Long = Pub.Null_Load(CR.Code_IPn.Value)
        lbl_Panel.Text = If(Code = 0, "پنل پیامک تعریف نشده است", Get_Panel_Name(Frm, Code))
    End Sub

    Private ReadOnly Property Frm As Form
        Get
            Return FindForm()
        End Get
    End Property

#Region "Send"
    ''' <summary>
    ''' Sends Matn to Mobile for record Code (of the last list in Items): with a dialog to write or
    ''' check it (Noe_Send 0, or 1 where the text can't change), or at once (2). Code_IPn 0 is the
    ''' default panel.
    ''' </summary>
    Public Function One_Send(frm As Form, Items() As Magic_SMS, Optional Code As Long = 0, Optional Mobile As String = "", Optional Matn As String = "", Optional Noe_Send As Integer = 0, Optional Code_IPn As Long = 0) As Boolean
        Me.Items = If(Items, New Magic_SMS() {})
        Me.Noe_Send = Noe_Send
        Copy_Users = Nothing
        Dim Item As New ZE_SMS With {.Mobile = Mobile, .Matn = Matn, .Code_SMS = Code, .Code_IPN = Code_IPn}
        If Me.Items.Length > 0 Then Item.Noe_CRM = Me.Items(Me.Items.Length - 1).Noe_Form
        If Noe_Send <> 2 Then
            Dim f As New frm_SMS_Event(Me, True, Item)
            If f.DialogResult <> DialogResult.OK Then Return False
        End If
        If Item.Mobile = Nothing OrElse Item.Matn = Nothing Then Return False
        Return Send_Item(frm, Item)
    End Function

    ''' <summary>Logs the panel in (the default one for 0) unless it is the one logged in.</summary>
    Friend Function Panel_Login(frm As Form, ByRef Code_IPn As Long) As Boolean
        If Code_IPn = 0 Then Code_IPn = Get_Setting_IPn(frm, 1)
        If Code_IPn <> 0 AndAlso Engine.Code_IPn = Code_IPn Then Return True
        Return Engine.Login(frm, Code_IPn)
    End Function

    ''' <summary>Sends one message (as several where it is longer than the panel takes) and keeps each part.</summary>
    Friend Function Send_Item(frm As Form, Item As ZE_SMS) As Boolean
        If Item.Code_SMS = 0 Then Find_Name(Item.Mobile, Item.Code_SMS)
        If Item.Code_SMS > 0 AndAlso Item.Matn.Contains("@") Then Item.Matn = Replcae_SMS_Find(Items, Item.Matn, Item.Code_SMS)
        Dim Logged As Boolean = Panel_Login(frm, Item.Code_IPN)
        If Not Logged Then Notice("پنل پیامک تعریف نشده است؛ پیامک در صف ارسال ماند", SMS.Zen_Noe_ToolTip.Warning)
        For Each Part As String In SMS_INT.Split_Matn(Item.Matn, If(Logged, Engine.Len_Send, 0))
            Dim P As New ZE_SMS With {.Mobile = Item.Mobile, .Matn = Part, .Code_SMS = Item.Code_SMS, .Code_IPN = Item.Code_IPN, .Noe_CRM = Item.Noe_CRM}
            Dim Status As SMS_INT.SMS_Status_Delivery = SMS_INT.SMS_Status_Delivery.Saving
            Dim Err_Code As Integer
            If Logged Then
                Try
                    P.Refrence = Engine.Send_One(P.Mobile, P.Matn, Err_Code)
                    Status = If(P.Refrence > 0, SMS_INT.SMS_Status_Delivery.Send, SMS_INT.SMS_Status_Delivery.Error)
                Catch ex As Exception
                    ' Kept as Saving: the queue sends it again.
                    Notice(ex.Message, SMS.Zen_Noe_ToolTip.Error)
                End Try
            End If
            Dim ID As Long
            If Save_Send(frm, P, Status, ID) = False Then Return False
            If Copy_Users <> Nothing Then Update_SMS_Copy(frm, True, Copy_Users, ID)
            If Status = SMS_INT.SMS_Status_Delivery.Error Then
                Err_Obj.MDL_MsgBox(Engine.Error_Text(Err_Code), RALVELIN_Error.Noe_Msgbox.Error, "ارسال پیامک")
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Keeps a message in the queue (Saving), in parts where it is longer than the panel takes; the
    ''' queue goes out by Send_Saving.
    ''' </summary>
    Friend Function Queue_Item(frm As Form, Item As ZE_SMS) As Boolean
        Dim Len As Integer = If(Panel_Login(frm, Item.Code_IPN), Engine.Len_Send, 0)
        For Each Part As String In SMS_INT.Split_Matn(Item.Matn, Len)
            Dim P As New ZE_SMS With {.Mobile = Item.Mobile, .Matn = Part, .Code_SMS = Item.Code_SMS, .Code_IPN = Item.Code_IPN, .Noe_CRM = Item.Noe_CRM}
            If Save_Send(frm, P, SMS_INT.SMS_Status_Delivery.Saving, 0) = False Then Return False
        Next
        Return True
    End Function

    ''' <summary>Sends the queue (messages kept as Saving), per panel in batches; the count sent.</summary>
    Public Function Send_Saving() As Integer
        Dim frm As Form = Me.Frm
        Dim CR As New EMVC.Subs.Cls_SMS_Send
        Delete_Tekrar(frm)
        Dim dt As DataTable = Fill_Grid(frm, CR, CR.ID_Send.DB_Name & "," & CR.Mobile.DB_Name & "," & CR.Matn_Send.DB_Name & "," & CR.Code_SMS.DB_Name & "," & CR.Code_IPn.DB_Name & "," & CR.Noe_CRM.DB_Name,
                                        " AND " & CR.Bgn.DB_Name & " = " & CInt(SMS_INT.SMS_Status_Delivery.Saving), True, False)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return 0
        Dim Sent As Integer
        For Each Panel In dt.Rows.Cast(Of DataRow).GroupBy(Function(r) CLng(Val(Pub.Null_Load(r(4)) & "")))
            Dim Code As Long = Panel.Key
            Dim Rows = Panel.ToArray
            If Not Panel_Login(frm, Code) Then Continue For
            Dim Ids() As Double = Nothing
            Dim Res As Integer
            Try
                Res = Engine.Send_Many(Rows.Select(Function(r) CStr(r(1))).ToArray, Rows.Select(Function(r) CStr(r(2))).ToArray, Ids)
            Catch ex As Exception
                Notice(ex.Message, SMS.Zen_Noe_ToolTip.Error)
                Continue For
            End Try
            If Res <> 0 Then Notice(Engine.Error_Text(Res), SMS.Zen_Noe_ToolTip.Error)
            For i As Integer = 0 To Rows.Length - 1
                Dim R As DataRow = Rows(i)
                Dim P As New ZE_SMS With {.Mobile = R(1), .Matn = R(2), .Code_SMS = Val(Pub.Null_Load(R(3)) & ""), .Code_IPN = Code, .Noe_CRM = Val(Pub.Null_Load(R(5)) & "")}
                Dim Status As SMS_INT.SMS_Status_Delivery = SMS_INT.SMS_Status_Delivery.Error
                If Res = 0 AndAlso Ids IsNot Nothing AndAlso i < Ids.Length AndAlso Ids(i) > 0 Then
                    P.Refrence = Ids(i)
                    Status = SMS_INT.SMS_Status_Delivery.Send
                    Sent += 1
                End If
                Save_Send(frm, P, Status, 0, R(0))
            Next
        Next
        Return Sent
    End Function
#End Region

#Region "Delivery, inbox, credit"
    ''' <summary>Asks the providers the delivery of the messages sent and not known yet; the count changed.</summary>
    Public Function Check_Delivery() As Integer
        Dim frm As Form = Me.Frm
        Dim CR As New EMVC.Subs.Cls_SMS_Send
        Dim dt As DataTable = Fill_Grid(frm, CR, CR.ID_Send.DB_Name & "," & CR.Refrence.DB_Name & "," & CR.Code_IPn.DB_Name,
                                        " AND " & CR.Bgn.DB_Name & " = " & CInt(SMS_INT.SMS_Status_Delivery.Send) & " AND " & CR.Refrence.DB_Name & " > 0", True, False)
        If dt Is Nothing Then Return 0
        Dim Changed As Integer
        For Each Panel In dt.Rows.Cast(Of DataRow).GroupBy(Function(r) CLng(Val(Pub.Null_Load(r(2)) & "")))
            Dim Code As Long = Panel.Key
            Dim Rows = Panel.ToArray
            If Not Panel_Login(frm, Code) Then Continue For
            Dim Codes() As Integer
            Try
                Codes = Engine.Get_Status(Rows.Select(Function(r) CDbl(r(1))).ToArray)
            Catch ex As Exception
                Notice(ex.Message, SMS.Zen_Noe_ToolTip.Error)
                Continue For
            End Try
            If Codes Is Nothing Then Continue For
            For i As Integer = 0 To Math.Min(Rows.Length, Codes.Length) - 1
                Dim Status As SMS_INT.SMS_Status_Delivery = SMS_INT.Status_Of(Codes(i))
                If Status <> SMS_INT.SMS_Status_Delivery.Send AndAlso Update_Delivery(frm, Rows(i)(0), Status) Then Changed += 1
            Next
        Next
        Return Changed
    End Function

    ''' <summary>Reads the new messages of the default panel into SMS_Receive; the count read.</summary>
    Public Function Recive_SMS() As Integer
        Dim frm As Form = Me.Frm
        Dim Code As Long
        If Not Panel_Login(frm, Code) Then Return 0
        Dim Ids() As Double = Nothing, Mobiles() As String = Nothing, Matns() As String = Nothing, Dates() As Date = Nothing
        Dim N As Integer
        Try
            N = Engine.Recive(Ids, Mobiles, Matns, Dates, Get_Last_Date_Recive(frm, Code))
        Catch ex As Exception
            Notice(ex.Message, SMS.Zen_Noe_ToolTip.Error)
            Return 0
        End Try
        For i As Integer = 0 To N - 1
            Dim Code_SMS As Long = 0
            Dim Name As String = Find_Name(Mobiles(i), Code_SMS)
            Dim Max_ID, ID As Long
            If Save_Recive(frm, Mobiles(i), Matns(i), If(Dates(i) = Nothing, Now, Dates(i)), Code, Code_SMS, Max_ID, ID) = False Then Return i
            lst_SMS.Items.Insert(0, New Recived(New ZE_SMS With {.Mobile = Mobiles(i), .Matn = Matns(i), .Code_SMS = Code_SMS, .Code_IPN = Code, .Refrence = ID}, Name))
            Notice("پیامک جدید از " & If(Name <> Nothing, Name, Mobiles(i)) & vbCrLf & Matns(i), SMS.Zen_Noe_ToolTip.Info)
        Next
        Return N
    End Function

    ''' <summary>The default panel's credit (also shown on the panel).</summary>
    Public Function Get_Credit() As Double
        Dim Code As Long
        If Not Panel_Login(Frm, Code) Then Return 0
        Dim C As Double = Engine.Credit()
        lbl_Panel.Text = Get_Panel_Name(Frm, Code) & "   اعتبار: " & C
        Return C
    End Function

    ''' <summary>The main window's one-second tick: every Timer seconds sends the queue, reads the inbox and asks delivery.</summary>
    Public Sub SMS_Time()
        If Timer_Sec = 0 OrElse Busy Then Exit Sub
        Tick += 1
        If Tick < Timer_Sec Then Exit Sub
        Tick = 0
        Busy = True
        Try
            Send_Saving()
            Recive_SMS()
            Check_Delivery()
        Finally
            Busy = False
        End Try
    End Sub
#End Region

#Region "Placeholders"
    ''' <summary>
    ''' Puts the values of record Code into the placeholders (@...@) of Matn: the fields of the last
    ''' list come from its table, those of the lists before it from theirs, joined on their key. A
    ''' field without a value gets Default_Text (or its own default). Without a record (Code below 0,
    ''' a preview) each placeholder shows its caption.
    ''' </summary>
    Public Function Replcae_SMS_Find(Items() As Magic_SMS, Matn As String, Optional Code As Long = -1, Optional Default_Text As String = Nothing) As String
        If Matn = Nothing OrElse Items Is Nothing OrElse Items.Length = 0 Then Return Matn
        Dim Main As Magic_SMS = Items(Items.Length - 1)
        Dim Used As New List(Of Magic_SMS.Magic_Item)
        Dim Tables As New List(Of Magic_SMS)
        For Each M As Magic_SMS In Items
            For Each I As Magic_SMS.Magic_Item In M.Items
                If Matn.Contains(I.Key) AndAlso Not Used.Any(Function(x) x.Key = I.Key) Then
                    Used.Add(I)
                    If M IsNot Main AndAlso Not Tables.Contains(M) Then Tables.Add(M)
                End If
            Next
        Next
        If Used.Count = 0 Then Return Matn
        Dim Row As DataRow = Nothing
        If Code >= 0 Then
            Dim SQL As String = "Select " & String.Join(", ", Used.Select(Function(x, n) x.SQL & " AS [F" & n & "]")) & " From " & Main.Table_Name
            For Each M As Magic_SMS In Tables
                SQL &= " Left Join " & M.Table_Name & " On " & M.Table_Name & "." & M.Name_Column_Code & " = " & Main.Table_Name & "." & M.Name_Column_Code
            Next
            SQL &= " Where " & Main.Table_Name & "." & Main.Name_Column_Code & " = @Code"
            Dim prm As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
            prm.Add("@Code", SqlDbType.BigInt, Code)
            Dim dt As New DataTable
            If Get_Data_Table(Frm, dt, SQL, prm.Params, True) AndAlso dt.Rows.Count > 0 Then Row = dt.Rows(0)
        End If
        For n As Integer = 0 To Used.Count - 1
            Dim V As String
            If Row Is Nothing Then
                V = "«" & Used(n).Caption & "»"
            ElseIf IsDBNull(Row(n)) OrElse CStr(Row(n)) = "" Then
                V = If(Default_Text, Used(n).Default_Value)
            Else
                V = CStr(Row(n))
            End If
            Matn = Matn.Replace(Used(n).Key, V)
        Next
        Return Matn
    End Function
#End Region

#Region "Events and notices"
    ''' <summary>Asks the program who Mobile is; the title and name, with the contact's code in Code_SMS.</summary>
    Friend Function Find_Name(Mobile As String, ByRef Code_SMS As Long) As String
        Dim Onvan As String = Nothing, Name As String = Nothing
        RaiseEvent Find_SMS_Name(Mobile, Onvan, Name, Code_SMS)
        Return Trim(Onvan & " " & Name)
    End Function

    Friend Sub Show_Contact(Item As ZE_SMS)
        RaiseEvent Z_Contact(Item, Item.Code_SMS)
    End Sub

    Friend Sub Show_Tamas(Item As ZE_SMS)
        RaiseEvent Z_Tamas(Item, Item.Code_SMS)
    End Sub

    Private Sub Notice(Matn As String, Noe As SMS.Zen_Noe_ToolTip)
        Tip_SMS.ToolTipIcon = CType(Noe, ToolTipIcon)
        lbl_Panel.Text = Matn.Split(CChar(vbCr))(0)
        If Visible AndAlso IsHandleCreated Then Tip_SMS.Show(Matn, Me, 0, Height, 5000)
    End Sub

    ''' <summary>A received message in the panel's list.</summary>
    Private Class Recived
        Public Item As ZE_SMS
        Public Name As String
        Public Sub New(Item As ZE_SMS, Name As String)
            Me.Item = Item
            Me.Name = Name
        End Sub
        Public Overrides Function ToString() As String
            Return If(Name <> Nothing, Name, Item.Mobile) & ": " & Item.Matn
        End Function
    End Class

    Private Sub lst_SMS_DoubleClick(sender As Object, e As EventArgs) Handles lst_SMS.DoubleClick
        If lst_SMS.SelectedItem Is Nothing Then Exit Sub
        Show_SMS_Event(Me, False, CType(lst_SMS.SelectedItem, Recived).Item)
    End Sub

    Private Sub cmd_Send_Click(sender As Object, e As EventArgs) Handles cmd_Send.Click
        One_Send(Frm, Items)
    End Sub

    Private Sub cmd_Recive_Click(sender As Object, e As EventArgs) Handles cmd_Recive.Click
        Send_Saving()
        Recive_SMS()
    End Sub

    Private Sub cmd_Status_Click(sender As Object, e As EventArgs) Handles cmd_Status.Click
        Notice("وضعیت تحویل " & Check_Delivery() & " پیامک روشن شد", SMS.Zen_Noe_ToolTip.Info)
    End Sub

    Private Sub cmd_Credit_Click(sender As Object, e As EventArgs) Handles cmd_Credit.Click
        Get_Credit()
    End Sub
#End Region

End Class
End Namespace
