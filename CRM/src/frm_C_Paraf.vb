Public Class frm_C_Paraf
    Public Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Dim TableCode As Long
    Private xNoe_P As Event_Class.Event_Type
    Private Code_Event As Long
    Sub New(Noe_P As Integer, Code_Event As Long, Optional TableCode As Long = 0)

        xNoe_P = Noe_P
        Me.Code_Event = Code_Event
        Me.TableCode = TableCode
        ' This call is required by the designer.
        InitializeComponent()
        Me.Text = xCls_Object.Z_Caption
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private xCls_Object As New Cls_Paraf
    ''' <summary>
    ''' Both selectors start at 1 on load, so a save with no changes passes 2 and 3 to Update_BGS.
    ''' </summary>
    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        COM_BGN.Value = 1
    
        COM_BGS.Value = 1
    End Sub
    Public Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        ' DialogResult is set to Yes only when S_Data succeeds. On failure the form stays open and
        ' the caller gets no result.
        If S_Data() Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub

    Private Function S_Data() As Boolean

        ' xRet is never read below.
        Dim xRet As String = ""
        Dim xCode As Long
        Dim xSql_IN = xCls_Object.Data_Save_SQL(TableCode, Nothing)
        Select Case TableCode
            ' A positive TableCode reuses that code. Zero asks E_Data_Max for one. A negative
            ' value matches neither case, so xCode stays 0.
            Case Is > 0 : xCode = TableCode
            Case Is = 0 : xCode = E_Data_Max(Me, xCls_Object)
        End Select
        Dim xPa As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        xPa.Add("@STID", SqlDbType.Int, TableCode)
        xCls_Object.Code_C_Paraf.Set_Param(xPa, xCode)
        xCls_Object.Matn_C_Paraf.Set_Param(xPa, txtMatn.Value)
        xCls_Object.Date_C_Paraf.Set_Param(xPa, MeDate)
        xCls_Object.Time_C_Paraf.Set_Param(xPa, Now)
        xCls_Object.Code_User.Set_Param(xPa, E_User.z_User.Code_User)
        xCls_Object.is_Read.Set_Param(xPa, 0)
        xCls_Object.Status.Set_Param(xPa, 1)
        xCls_Object.Save_Setting.Set_Param(xPa, Save_Setting)
        xCls_Object.Date_Update.Set_Param(xPa, Now)
        ' The record links to exactly one parent, chosen by the event type. The other link is set
        ' through the flagged Set_Param overload with Nothing. Any other event type leaves both
        ' links unset and updates no parent.
        Select Case xNoe_P
            Case Event_Class.Event_Type.ET_Note

                xCls_Object.Code_C_Notes.Set_Param(xPa, Code_Event)
                xCls_Object.Code_C_Tamas_Erja.Set_Param(xPa, Nothing, True)

                Dim Cls_Note As New Cls_Notes
                ' The parent row is updated before the main save runs, so this change stays even
                ' if the save below returns False. The selector values are offset: BGS + 1 and BGN
                ' + 2.
                Cls_Note.Update_BGS(Me, Code_Event, COM_BGS.Value + 1, COM_BGN.Value + 2)

            Case Event_Class.Event_Type.ET_Tamas_Erja
                xCls_Object.Code_C_Notes.Set_Param(xPa, Nothing, True)
                xCls_Object.Code_C_Tamas_Erja.Set_Param(xPa, Code_Event)

                Dim Cls_Note_Tamas As New Cls_Tamas_Erja
                Cls_Note_Tamas.Update_BGS(Me, Code_Event, COM_BGS.Value + 1, COM_BGN.Value + 2)

        End Select

        ' Event_Save is reached only after the save succeeds, and it logs the event under xCode.
        If E_Data.ExecuteNonquery(Me, xSql_IN, CommandType.Text, xPa.Params, True) Then

            Event_Save(Me, Event_Class.Event_Type.ET_Paraf, xCode)
            Return True


        End If
        Return False
    End Function

End Class
Public Class Cls_Notes
    Inherits Z_MVC.Cls_C_Notes
    ''' <summary>
    ''' Builds one parameterised UPDATE keyed on the note code. cBGN is written into the Status
    ''' column, not a separate column.
    ''' </summary>
    Public Function Update_BGS(MeForm As Form, cCode_C_Notes As Long, cBGS As Integer, cBGN As Integer) As Boolean
        Dim xPa As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Dim xSQl As String = " Update " & Z_Name_Table & " Set " & BGS.DB_Name_Param & Status.DB_Name_Param(",") & " Where " & Code_C_Notes.DB_Name_Param
        Code_C_Notes.Set_Param(xPa, cCode_C_Notes)
        BGS.Set_Param(xPa, cBGS)
        Status.Set_Param(xPa, cBGN)
        Return E_Data.ExecuteNonquery(MeForm, xSQl, CommandType.Text, xPa.Params, True)
    End Function
End Class
' Its base record class (Cls_C_Tags) stays out of the build while its names are hidden.
#If NAMES_HIDDEN Then
Public Class Cls_Tags
    Inherits Z_MVC.Cls_C_Tags
    Public Function RENMENO_Tamas(Meform As Form, xPa As RALVELIN.Data.Databank.RALVELIN_ParametrCollection) As DataTable
        Dim xSql As String = RENMENO_SQL(" TOP 50 ")
        Dim mDataTamas As New DataTable

        xSql += " And (" & Code_Contacts.DB_Name & " = @Code_Contacts)"

        If E_Data.Open_Data(Meform, mDataTamas, xSql, xPa.Params) = False Then Return Nothing
        Return mDataTamas

    End Function

End Class
#End If
Public Class Cls_Tamas_Erja
    Inherits Z_MVC.Cls_Tamas_Erja
    ''' <summary>
    ''' Same pattern as Cls_Notes.Update_BGS, but the WHERE clause is keyed on Code_C_Tamas_Erja.
    ''' cBGN is again stored in Status.
    ''' </summary>
    Public Function Update_BGS(MeForm As Form, cCode_C_Notes As Long, cBGS As Integer, cBGN As Integer) As Boolean
        Dim xPa As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Dim xSQl As String = " Update " & Z_Name_Table & " Set " & BGS.DB_Name_Param & Status.DB_Name_Param(",") & " Where " & Code_C_Tamas_Erja.DB_Name_Param
        Code_C_Tamas_Erja.Set_Param(xPa, cCode_C_Notes)
        BGS.Set_Param(xPa, cBGS)
        Status.Set_Param(xPa, cBGN)
        Return E_Data.ExecuteNonquery(MeForm, xSQl, CommandType.Text, xPa.Params, True)
    End Function

End Class
Public Class Cls_Tamas
    Inherits Z_MVC.Cls_Tamas
    ''' <summary>
    ''' Matches rows on the telephone parameter and returns the single value E_Data.Find_Data reads
    ''' from the name column.
    ''' </summary>
    Public Function Find_Name_From_Tel(MeForm As Form, Tel_Number As String) As String
        Dim xPa As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Tel_C_Tamas.Set_Param(xPa, Tel_Number)

        Return E_Data.Find_Data(MeForm, "Select " & Name_C_Tamas.DB_Name & " From " & Z_Name_Table & "  Where " & Tel_C_Tamas.DB_Name_Param, xPa.Params)
    End Function
    ''' <summary>
    ''' Returns at most 50 rows, newest by Time_C_Tamas first. When Code_CRM is positive, it filters
    ''' by contact; when it is zero or negative, it filters by telephone. Either way, xPa must
    ''' already hold the matching parameter, because only the condition text is added here. Returns
    ''' Nothing if Open_Data fails.
    ''' </summary>
    Public Function RENMENO_Tamas(Meform As Form, Code_CRM As Long, xPa As RALVELIN.Data.Databank.RALVELIN_ParametrCollection) As DataTable
        Dim mDataTamas As New DataTable
        Dim xSql As String = "Select Top 50 " & Code_C_Tamas.DB_Name_Cpation("") & Date_C_Tamas.DB_Name_Cpation(",") & Tel_C_Tamas.DB_Name_Cpation(",") & Name_C_Tamas.DB_Name_Cpation(",") & Code_SL_Elat.DB_Name_Child(",") & Code_SL_Noe.DB_Name_Child(",") & Code_SL_Natije.DB_Name_Child(",") & " From " & Z_Name_Table
        ' The always-present "> 0" condition lets both branches below append their filter with
        ' AND.
        xSql += " WHERE  " & Code_C_Tamas.DB_Name & " >0 "
        If Code_CRM > 0 Then
            xSql += " AND " & Code_Contacts.DB_Name_Param
        Else
            xSql += " AND " & Tel_C_Tamas.DB_Name_Param
        End If
        xSql += " Order By " & Time_C_Tamas.DB_Name & " Desc"
        If E_Data.Open_Data(Meform, mDataTamas, xSql, xPa.Params) = False Then Return Nothing
        Return mDataTamas
    End Function
End Class
