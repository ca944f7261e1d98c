' Defines the method shape for handling message events: the raising object plus its
' MessageEventArgs.
Imports System.Windows.Forms 


Public Delegate Sub MessageEventHandler(sender As Object, msg As MessageEventArgs)
