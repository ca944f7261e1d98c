' Declares three handler delegate signatures, each taking a sender plus either a Boolean flag or
' CallerEventArgs.
Imports System.IO.Ports

Public Delegate Sub CallerEbanledHandler(ByVal sender As Object, ByVal IS_Enabled As Boolean)
Public Delegate Sub CallerConnectHandler(ByVal sender As Object, ByVal IS_Connected As Boolean)
Public Delegate Sub CallerEventHandler(ByVal sender As Object, ByVal CallerEvent As CallerEventArgs)
