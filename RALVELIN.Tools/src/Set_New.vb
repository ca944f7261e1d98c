' Fills Mdl_Public's shared objects and colors from the caller's Poblic, error and user instances.
' The first constructor puts E_Data in web-service mode and checks the server at MyUrl, which may
' be left Nothing. The second gives E_Data an existing Databank and turns web-service mode off.
Imports RALVELIN.Public

Public Class Set_New

    Public Sub New(ByVal RALVELIN_Public As Poblic, ByVal RALVELIN_Error As RALVELIN.Error.RALVELIN_Error, ByVal RALVELIN_User As User, Optional ByVal MyUrl As String = Nothing)
        Mdl_Public.E_Public = RALVELIN_Public
        Mdl_Public.E_Error = RALVELIN_Error
        Mdl_Public.RALVELIN_User = RALVELIN_User
        Mdl_Public.E_Data.IS_Webservice = True
        Mdl_Public.E_Data.Check_Server(MyUrl)
        Mdl_Public.zForm_BackColor = RALVELIN_Public.Form_Back_Color
        Mdl_Public.zcmd_BackColor = RALVELIN_Public.CMD_Back_Color
    End Sub

    Public Sub New(ByVal E_Data_Old As RALVELIN.Data.Databank, ByVal RALVELIN_Public As Poblic, ByVal RALVELIN_Error As RALVELIN.Error.RALVELIN_Error, ByVal RALVELIN_User As User)
        Mdl_Public.E_Public = RALVELIN_Public
        Mdl_Public.E_Error = RALVELIN_Error
        Mdl_Public.RALVELIN_User = RALVELIN_User
        Mdl_Public.E_Data.X_Data = E_Data_Old
        Mdl_Public.E_Data.IS_Webservice = False
        Mdl_Public.zForm_BackColor = RALVELIN_Public.Form_Back_Color
        Mdl_Public.zcmd_BackColor = RALVELIN_Public.CMD_Back_Color
    End Sub

End Class
