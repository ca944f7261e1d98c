Imports System.IO
Imports RALVELIN.HardLock
Imports Xunit

' Lock.lock lives in the current folder: these tests run alone, each in a fresh folder.
<CollectionDefinition("Lock.lock", DisableParallelization:=True)>
Public Class LockFolder
End Class

<Collection("Lock.lock")>
Public Class LockTests

    Private Shared Function NewLock() As E_Lock
        Dim E_Public As New RALVELIN.Public.Poblic(Color.White, Color.LightGray)
        Return New E_Lock(New RALVELIN.Error.RALVELIN_Error(E_Public, Path.GetTempPath()), E_Public)
    End Function

    ' Runs Work in a fresh folder while a timer answers the dialogs it opens: frm_Lock by Pick,
    ' any other (the check's messages) by closing it.
    Private Shared Function InFolder(Of T)(Work As Func(Of T), Optional Pick As Action(Of Form) = Nothing) As T
        Dim Dir0 As String = Environment.CurrentDirectory
        Dim Dir1 As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Dir1)
        Environment.CurrentDirectory = Dir1
        Dim Tim As New Timer With {.Interval = 100}
        AddHandler Tim.Tick, Sub()
                                 For Each F As Form In Application.OpenForms
                                     If Not F.Modal Then Continue For ' other tests' windows stay
                                     Tim.Stop()
                                     If TypeOf F Is frm_Lock AndAlso Pick IsNot Nothing Then Pick(F) Else F.Close()
                                     Tim.Start()
                                     Exit For
                                 Next
                             End Sub
        Try
            Tim.Start()
            Return Work()
        Finally
            Tim.Dispose()
            Environment.CurrentDirectory = Dir0
            Directory.Delete(Dir1, True)
        End Try
    End Function

    <Theory>
    <InlineData(E_Lock.xNoe_Lock.Server)>
    <InlineData(E_Lock.xNoe_Lock.Client)>
    <InlineData(E_Lock.xNoe_Lock.Tiny_Local)>
    <InlineData(E_Lock.xNoe_Lock.Tiny_Net)>
    <InlineData(E_Lock.xNoe_Lock.ARM_Local)>
    <InlineData(E_Lock.xNoe_Lock.ARM_Net)>
    <InlineData(E_Lock.xNoe_Lock.CPU_Lock)>
    <InlineData(E_Lock.xNoe_Lock.Demo)>
    <InlineData(E_Lock.xNoe_Lock.Server_Shobe)>
    Public Sub Check_Lock_refuses_without_a_dongle(Kind As E_Lock.xNoe_Lock)
        Dim IS_Terial As Boolean
        Dim Passed As Boolean = InFolder(Function()
                                             File.WriteAllText("Lock.lock", CInt(Kind) & ",127.0.0.1,1002,,,,")
                                             Return NewLock().Check_Lock(E_Lock.xNoe_Software.CRM, Nothing, IS_Terial)
                                         End Function)
        Assert.False(Passed)
        Assert.False(IS_Terial)
    End Sub

    <Fact>
    Public Sub Lock_lock_written_by_frm_Lock_is_read_back_by_Dir_Lock()
        Dim Lock As E_Lock = NewLock()
        Dim Read As Boolean = InFolder(Function() Lock.Dir_Lock(Nothing, E_Lock.xNoe_Software.CRM),
                                       Sub(F)
                                           CType(F.Controls.Find("CB_Noe", True)(0), ComboBox).SelectedIndex = 1 ' TinyPlus
                                           CType(F.Controls.Find("RB_Client", True)(0), RadioButton).Checked = True
                                           F.Controls.Find("txtServer", True)(0).Text = "127.0.0.1"
                                           F.Controls.Find("txtPort", True)(0).Text = "3000"
                                           CType(F.Controls.Find("cmdSave", True)(0), Button).PerformClick()
                                       End Sub)
        Assert.True(Read)
        Assert.Equal("127.0.0.1/3000", Lock.Server_Lock()) ' the network TinyPlus kind, its host and port
    End Sub

End Class
