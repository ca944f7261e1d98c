''' <summary>
''' Base of the programs' windows (127 forms inherit it). The forms set their own colours, layout
''' and handlers; nothing is added to the WinForms Form but this: a modal form that disposes of
''' itself (Me.Dispose() from its buttons) is closed first, as under Mono only a close enables its
''' owner again.
''' </summary>
Public Class Form
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Modal AndAlso Visible Then Close()
        MyBase.Dispose(disposing)
    End Sub
End Class
