''' <summary>
''' Base of the programs' windows (127 forms inherit it). The forms set their own colours, layout
''' and handlers; nothing is added to the WinForms Form.
''' </summary>
Public Class Form
    Inherits System.Windows.Forms.Form
End Class
