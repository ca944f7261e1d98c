' Forwards data-access calls from forms to the object held in Core, reaching its members by late
' binding instead of a compile-time reference. Each wrapper packs its arguments into an Object
' array in a fixed order, looks up the member name in the string table, and passes both to
' CallCore. Wrappers with ByRef parameters read them back from that array afterwards, because
' reflection writes ByRef results into the array, not into the caller's variables. Core must be
' assigned before any wrapper runs.
Imports System.Reflection
Imports System.Windows.Forms
Imports RALVELIN.Data

Namespace DefinesTables
    Module CoreData
        ''' <summary>
        ''' Every forwarded call goes to this object; if it is still Nothing, CallCore fails on
        ''' Core.GetType() with a NullReferenceException.
        ''' </summary>
        Public Core As Object

        'Data
        Public Function GetNumber(form As Form, sql As String, field As String, Optional index As Integer = 1) As Double
            Dim args() As Object = {form, sql, field, index}
            ' CDbl turns a Nothing result into 0, so callers cannot tell a missing value from a
            ' real zero.
            Return CDbl(CallCore(TextResources.StringTable.GetText(14088), args))
        End Function

        Public Function GetValueWithParameters(form As Form, sql As String, parameters() As Databank.RALVELIN_Parametr) As Object
            Dim args() As Object = {form, sql, parameters}
            Return CallCore(TextResources.StringTable.GetText(14108), args)
        End Function

        Public Function FillTableWithParameters(form As Form, ByRef table As DataTable, sql As String, parameters() As Databank.RALVELIN_Parametr, Optional showError As Boolean = True) As Boolean
            Dim args() As Object = {form, table, sql, parameters, showError}
            Dim result As Object = CallCore(TextResources.StringTable.GetText(14130), args)
            ' Reading args(1) back is what gives table its ByRef effect here; without it, a table
            ' the target fills or replaces would not reach the caller.
            table = CType(args(1), DataTable)
            Return CBool(result)
        End Function

        Public Function ExecuteCommand(form As Form, sql As String, commandType As CommandType, parameters() As Databank.RALVELIN_Parametr, Optional showError As Boolean = True, Optional ByRef affected As Long = 0) As Boolean
            Dim args() As Object = {form, sql, commandType, parameters, showError, affected}
            Dim result As Object = CallCore(TextResources.StringTable.GetText(14152), args)
            ' affected travels as the sixth element and is copied back from args(5) after the
            ' call.
            affected = CLng(args(5))
            Return CBool(result)
        End Function

        Public Function ExecuteText(form As Object, sql As String, Optional showError As Boolean = True) As Boolean
            ' Sends five elements under the same member name as ExecuteCommand, with no parameters
            ' and no affected slot; OptionalParamBinding lets the target's remaining optional
            ' parameters take their defaults.
            Dim args() As Object = {form, sql, CommandType.Text, Nothing, showError}
            Return CBool(CallCore(TextResources.StringTable.GetText(14152), args))
        End Function

        Public Function GetValue(form As Form, sql As String) As Object
            Dim args() As Object = {form, sql}
            Return CallCore(TextResources.StringTable.GetText(14108), args)
        End Function

        Public Function ReadFields(form As Form, sql As String, Optional ByRef value1 As Object = Nothing, Optional ByRef value2 As Object = Nothing, Optional ByRef value3 As Object = Nothing, Optional ByRef value4 As Object = Nothing, Optional ByRef value5 As Object = Nothing) As Object
            Dim args() As Object = {form, sql, value1, value2, value3, value4, value5}
            Dim result As Object = CallCore(TextResources.StringTable.GetText(14186), args)
            ' Each of the five outputs returns from its own slot, args(2) through args(6), in
            ' order.
            value1 = args(2)
            value2 = args(3)
            value3 = args(4)
            value4 = args(5)
            value5 = args(6)
            Return result
        End Function

        Public Function FillTable(form As Form, ByRef table As DataTable, sql As String, Optional showError As Boolean = True) As Boolean
            Dim args() As Object = {form, table, sql, showError}
            Dim result As Object = CallCore(TextResources.StringTable.GetText(14130), args)
            table = CType(args(1), DataTable)
            Return CBool(result)
        End Function

        Public Function FillList(form As Form, target As String, valueField As String, textField As String, Optional source As String = "", Optional condition As String = "", Optional showError As Boolean = True, Optional addEmpty As Boolean = False) As Boolean
            Dim args() As Object = {form, target, valueField, textField, source, condition, showError, addEmpty}
            Return CBool(CallCore(TextResources.StringTable.GetText(14218), args))
        End Function

        Private Function CallCore(name As String, args() As Object) As Object
            ' IgnoreCase tolerates case differences in the looked-up name, GetProperty lets the
            ' name resolve to a property as well as a method, and same-named members are chosen by
            ' the count and types of args.
            Return Core.GetType().InvokeMember(name, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase Or BindingFlags.InvokeMethod Or BindingFlags.GetProperty Or BindingFlags.OptionalParamBinding, Nothing, Core, args)
        End Function
    End Module
End Namespace
