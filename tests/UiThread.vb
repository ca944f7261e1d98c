Imports System.Threading

''' <summary>
''' The one thread that runs the message loop of every program the harnesses start (CRM, Amval,
''' CallerID). Mono's GDI+ (libgdiplus) is not safe to use from several UI threads at once: programs
''' painting on threads of their own corrupted its heap now and then and ended the test host.
''' </summary>
Public Class UiThread
    Private Shared Loop_Form As Form
    Private Shared ReadOnly Gate As New Object

    ''' <summary>
    ''' Collects garbage and runs the finalizers while that thread waits (each program's test begins with
    ''' it): libgdiplus' font and region finalizers, run while the thread painted, corrupted its heap.
    ''' </summary>
    Public Shared Sub Collect()
        Form().Invoke(Sub()
                          GC.Collect()
                          GC.WaitForPendingFinalizers()
                      End Sub)
    End Sub

    ''' <summary>Reads the columns of a settings row (Code_Set = 1) that a test's screen writes, on that thread.</summary>
    Public Shared Function Setting_Row(ByVal Data As RALVELIN.Data.Databank, ByVal Table As String, ByVal Columns As String) As DataRow
        Return CType(Form().Invoke(Function() Data.ExecuteDataTable("Select " & Columns & " From " & Table & " Where Code_Set = 1")), DataTable).Rows(0)
    End Function
    ''' <summary>Puts that row back as it was read, its values as parameters.</summary>
    Public Shared Sub Put_Back(ByVal Data As RALVELIN.Data.Databank, ByVal Table As String, ByVal Old As DataRow)
        Dim P As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        For Each C As DataColumn In Old.Table.Columns
            P.Add("@" & C.ColumnName, If(C.DataType Is GetType(Byte()), SqlDbType.VarBinary, If(C.DataType Is GetType(String), SqlDbType.NVarChar, SqlDbType.Int)), Old(C))
        Next
        Form().Invoke(Sub() Data.ExecuteNonquery(Nothing, "Update " & Table & " Set " & String.Join(", ", Old.Table.Columns.Cast(Of DataColumn).Select(Function(C) C.ColumnName & " = @" & C.ColumnName)) & " Where Code_Set = 1", P, False))
    End Sub

    ''' <summary>A form of that thread to Invoke on; the thread is started by the first call.</summary>
    Public Shared Function Form() As Form
        SyncLock Gate
            If Loop_Form Is Nothing Then
                Dim Made As New ManualResetEvent(False)
                Dim T As New Thread(Sub()
                                        Loop_Form = New Form
                                        Loop_Form.CreateControl()
                                        Dim H = Loop_Form.Handle
                                        Made.Set()
                                        ' An error on this thread (the end of the run aborts it) is written out
                                        ' instead of closing a program's main window, whose close asks the licence to log out.
                                        AddHandler Application.ThreadException, Sub(S, E) Console.Error.WriteLine(E.Exception)
                                        Application.Run()
                                    End Sub) With {.IsBackground = True}
                T.SetApartmentState(ApartmentState.STA)
                T.Start()
                Made.WaitOne()
            End If
            Return Loop_Form
        End SyncLock
    End Function
End Class
