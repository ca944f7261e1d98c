''' <summary>Helpers the Form Maker and the update check call.</summary>
Module Mdl_Tools

    ''' <summary>
    ''' Makes the data layer ready before a Form Maker form reads its fields: the connection
    ''' Set_New handed over is opened again when it was closed. Web mode has no connection.
    ''' </summary>
    Public Sub RALVELIN_Data_Load()
        If E_Data.IS_Webservice Then Return
        Dim Con As SqlClient.SqlConnection = E_Data.Con
        If Con IsNot Nothing AndAlso Con.State = ConnectionState.Closed Then Con.Open()
    End Sub

    ''' <summary>The Persian text, or the English one when the program runs in English.</summary>
    Public Function GE(ByVal Fa As String, ByVal En As String) As String
        If Threading.Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName = "en" Then Return En
        Return Fa
    End Function
End Module
