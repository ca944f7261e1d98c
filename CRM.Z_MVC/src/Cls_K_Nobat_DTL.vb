Imports Ralvelin.EMVC.EMVC
Public Class Cls_K_Nobat_DTL

    Inherits MVC_Classes

    Public Sub New()

        Code_K_Nobat_DTL = New V_Object("Code_K_Nobat_DTL", "کد", V_Object.DataType.Int, , , V_Object.List_View_Type.MaxView)

        Code_K_Nobat = New V_Object("Code_K_Nobat", "کد نوبت", , 173, V_Object.List_View_Type.MinView, False)

        Code_K_Kala = New V_Object("Code_K_Kala", "کد کالا", , 172, , True)


        ' The service's name, read from K_Kala by List_View; it is not saved with the line.
        Name_K_Kala = New V_Object("Name_K_Kala", "نام کالا", V_Object.DataType.Var, 50, , V_Object.List_View_Type.Include_List)



        Z_Type = Table_Type.DTL 'master-dtl-view1-view2
        Z_Caption = "جزئیات نوبت"
        Z_Name_Table = "K_Nobat_DTL"
        ' This reads the DB_Name of Code_K_Nobat_DTL, so that object must be created above first.
        Z_Name_PK = Code_K_Nobat_DTL.DB_Name
        Z_Name_Caption = "Name_Nobat"

        Z_Name_Form = "/CRM/Nobat/Form_AE_DTL"

        IS_Identity = True


    End Sub
    Public Property Code_K_Nobat_DTL() As V_Object
    Public Property Code_K_Nobat() As V_Object 'fk
    Public Property Code_K_Kala() As V_Object 'fk
    Public Property Name_K_Kala() As V_Object

    Public Function SQL_Create_TMP(Name_TMP As String) As String

        ' A copy of the appointment's lines (@Code_K_Nobat) in the session temp table Name_TMP.
        Return "SELECT * INTO " & Name_TMP & " FROM " & Z_Name_Table & " WHERE " & Me.Code_K_Nobat.DB_Name_Param()

    End Function

    Public Function SQL_Save_TMP(Name_TMP As String) As String

        Return "Delete From TMP Where Table_Name='" & Replace(Name_TMP, "'", "''") & "'  ;" & vbCrLf & "Insert into TMP (Table_Name,PK_V) Select Table_Name,PK_V From " & Z_Name_Table & " Where " & Me.Code_K_Nobat.DB_Name_Param()

    End Function

    Public Function Merg_SQL(Name_TMP As String) As String


        Dim str As String = ""
        ' This removes the lines of the appointment (@Code_K_Nobat) whose goods are no longer in
        ' Name_TMP, then adds the goods of Name_TMP it does not hold yet.
        str &= "Delete A From " & Z_Name_Table & " A Where " & vbCrLf
        str &= "Not Exists (Select * From " & Name_TMP & " B Where " & vbCrLf
        str &= "B." & Code_K_Kala.DB_Name & "=A." & Code_K_Kala.DB_Name
        str &= " And B." & Code_K_Nobat.DB_Name & "=A." & Code_K_Nobat.DB_Name
        str &= ") And A." & Code_K_Nobat.DB_Name_Param()
        str &= vbCrLf & ";" & vbCrLf

        str &= "Insert Into K_Nobat_DTL (" & All_Filds() & ")" & vbCrLf
        str &= "Select " & All_Filds("B.").Replace("B." & Code_K_Nobat.DB_Name, "@" & Code_K_Nobat.DB_Name) & " From " & Name_TMP & " B Where Not Exists (Select * From " & Z_Name_Table & " A Where " & vbCrLf
        str &= "A." & Code_K_Kala.DB_Name & "=B." & Code_K_Kala.DB_Name & " And A." & Code_K_Nobat.DB_Name_Param() & ")" & vbCrLf

        str &= ";"

        Return str

    End Function

    Public Function List_View() As String

        ' Every service, with 1 in the third column when the appointment @STID holds it.
        Return " Select K_Kala." & _
            Code_K_Kala.DB_Name & "," & _
                  Name_K_Kala.DB_Name & "," & _
                  "Case When Exists (Select * From " & Z_Name_Table & " Where " & Z_Name_Table & "." & Code_K_Kala.DB_Name & "=K_Kala." & Code_K_Kala.DB_Name & " And " & Z_Name_Table & "." & Code_K_Nobat.DB_Name & " = @STID) Then 1 Else 0 End" & _
             " From K_Kala" & _
            " Order By K_Kala." & Code_K_Kala.DB_Name & " "

    End Function

End Class
