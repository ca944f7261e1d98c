' Holds two shared Color fields, each Color.Empty until some code assigns it.
Option Explicit On
Option Strict On

Imports System.Windows.Forms

Namespace RALVELIN.[Public]
Module Mdls_Public
    Public Form_Back_Color As System.Drawing.Color
    Public CMD_Back_Color As System.Drawing.Color

End Module
End Namespace
