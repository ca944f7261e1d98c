' Holds the details shown for one phone number. The number comes from the constructor, every other
' field starts empty, zero or white, and Name_Onvan builds a display label.
Imports System.Drawing

Public Class Z_Contact
    Public Property Kind As Integer
    Public Property TelNumber As String
    Public Property Stars As Integer
    Public Property Code_CRM As Long
    Public Property Date_Tavalod As String
    Public Property Onvan As String
    Public Property Name_Contact As String
    Public Property Desc As String
    Public Property Name_Soft As String
    Public Property Color_Soft As Color
    Public Property Price_Mande As Double
    Public Property Picture As Image
    Public Property Noe_CRM As Integer

    ''' <summary>
    ''' The contact's picture under the name the CRM sets it by; the same value as Picture.
    ''' </summary>
    Public Property Pic_My As Image
        Get
            Return Picture
        End Get
        Set(ByVal value As Image)
            Picture = value
        End Set
    End Property

    ''' <summary>
    ''' Only the number is required; the rest stays at these defaults until set through the
    ''' properties.
    ''' </summary>
    Public Sub New(ByVal TelNumber As String)
        Me.TelNumber = TelNumber
        Kind = 0
        Stars = 0
        Code_CRM = 0
        Date_Tavalod = Nothing
        Onvan = Nothing
        Name_Contact = Nothing
        Desc = Nothing
        Name_Soft = Nothing
        ' Color is a structure, so without this it would be Color.Empty rather than white.
        Color_Soft = Color.White
        Price_Mande = 0
        Picture = Nothing
        Noe_CRM = 0
    End Sub

    Public ReadOnly Property Name_Onvan As String
        Get
            ' VB compares a string to Nothing as to an empty string, so an empty Onvan also gives
            ' just the name; Onvan "A" with Name_Contact "B" gives "A - B".
            If Onvan = Nothing Then
                Return Name_Contact
            Else
                Return Onvan & " - " & Name_Contact
            End If
        End Get
    End Property

End Class
