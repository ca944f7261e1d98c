' Resolves goods by code, by serial number or by name within the period given by Code_F_Dore, and
' lists name matches. Two-column lookups use Find_Dual_Data_Param, which returns the first column
' and writes the second into the ByRef argument, so callers get both the name and the code back.
Imports RALVELIN.Data

Public Class Cls_F_Kala
    Inherits CRM.Z_MVC.Cls_F_Kala
    Public Function Find_Name_Kala(MeForm As Form, IS_Barcode As Boolean, IS_List As Boolean, ByRef xCode_F_Dore As Int64, ByRef xCode_F_Kala As String) As String
        Dim IS_Code As Boolean = True
        Dim XPa As New Databank.RALVELIN_ParametrCollection
        ' Val turns the text into a number for the code match and gives 0 for text such as "ABC";
        ' the raw text is kept for the serial number match.
        Code_F_Kala.Set_Param(XPa, Val(xCode_F_Kala))
        SN_F_Kala.Set_Param(XPa, xCode_F_Kala)
        Code_F_Dore.Set_Param(XPa, xCode_F_Dore)

        Dim cDB_WH As String
        cDB_WH = Code_F_Dore.DB_Name_Param(" AND ")
        ' A period of -1 drops the period filter from every query in this method.
        If xCode_F_Dore = -1 Then cDB_WH = Nothing

        ' Case IS_Code is True, so this branch runs only when IS_Barcode is True; when it is
        ' False, control falls through to the name lookup by code below.
        Select Case IS_Barcode
            Case IS_Code
                If IS_List Then
                    Dim cSQL As String
                    cSQL = "Select " & Name_F_Kala.DB_Name & "," & Code_F_Kala.DB_Name & " From " & Z_Name_Table & "  Where  " & Code_F_Kala.DB_Name_Param() & cDB_WH
                    Return E_Data.Find_Dual_Data_Param(MeForm, XPa.Params, cSQL, xCode_F_Kala)
                End If

                Dim cSQL0 As String
                cSQL0 = "Select " & Name_F_Kala.DB_Name & "," & Code_F_Kala.DB_Name & " From " & Z_Name_Table & "  Where  " & SN_F_Kala.DB_Name_Param() & cDB_WH
                Return E_Data.Find_Dual_Data_Param(MeForm, XPa.Params, cSQL0, xCode_F_Kala)
        End Select

        Dim cSQL1 As String
        cSQL1 = "Select " & Name_F_Kala.DB_Name & " From " & Z_Name_Table & "  Where  " & Code_F_Kala.DB_Name_Param() & cDB_WH
        Return E_Data.Find_Data(MeForm, cSQL1, XPa.Params)
    End Function
    Public Function Find_Code_Kala(MeForm As Form, ByRef xCode_F_Dore As Int64, ByRef xName_F_Kala As String) As Int64
        Dim XPa As New Databank.RALVELIN_ParametrCollection
        Name_F_Kala.Set_Param(XPa, LTrim(xName_F_Kala))
        Code_F_Dore.Set_Param(XPa, xCode_F_Dore)

        Dim xCode_F_Kala As Int64
        Dim cSQL As String
        cSQL = "Select " & Name_F_Kala.DB_Name & "," & Code_F_Kala.DB_Name & " From " & Z_Name_Table & "  Where  " & Name_F_Kala.DB_Name_Param() & Code_F_Dore.DB_Name_Param(" AND ")
        xName_F_Kala = E_Data.Find_Dual_Data_Param(MeForm, XPa.Params, cSQL, xCode_F_Kala)
        Return xCode_F_Kala
    End Function
    Public Function List_Kala_Name(MeForm As Form, ByRef Dbl As DataTable, xCode_F_Dore As Int64, xName_F_Kala As String) As Boolean
        Dim XPa As New Databank.RALVELIN_ParametrCollection
        ' For "tea" the parameter becomes "%tea%", which Like matches against at most ten trimmed
        ' names of the given period.
        Name_F_Kala.Set_Param(XPa, "%" & xName_F_Kala & "%")
        Code_F_Dore.Set_Param(XPa, xCode_F_Dore)


        Dim cSQL1 As String
        cSQL1 = "Select Top 10 ltrim(" & Name_F_Kala.DB_Name & ") From " & Z_Name_Table & "  Where Code_F_Dore=" & xCode_F_Dore & "" & Name_F_Kala.DB_Name_Param(" AND ", " Like ")
        Return E_Data.Open_Data(MeForm, Dbl, cSQL1, XPa.Params, True)
    End Function

End Class
