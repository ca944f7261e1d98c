''' <summary>
''' Opens the shared map window on the current branch's office point, optionally adding every point
''' that matches a caller filter, and can hand back a location the user picks. Map_Form_Show first
''' checks the GIS licence. It then builds a query over V_Map and loads it into a DataTable. That
''' table is wrapped in a GIS_MAP and passed to one frm_Map instance that the module keeps and
''' reuses across calls. The wait indicator shown at the start is removed on every exit after it
''' appears.
''' </summary>
Module MDL_Map
    Public Z_Form_Map As RALVELIN.GIS.frm_Map
    Public Function Map_Form_Show(ByVal MeForm As Form, ByVal IS_All As Boolean, Optional ByRef ADD_Location As RALVELIN.GIS.GIS_Z_Point = Nothing, Optional ByVal SQL_Filter As String = Nothing, Optional ByRef Zoom_Location As RALVELIN.GIS.GIS_Z_Point = Nothing) As Boolean
        If MDL_Lock_GIS() = False Then
            E_Error.MDL_MsgBox("شما مجوز استفاده از این امکان را خریداری نکرده اید" & vbCrLf & "برای کسب اطلاعات بیشتر با واحد فروش تما بگیرید", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Information, "GIS")
            Return False
        End If

        E_Public.Mdl_Wait(MeForm, "لطفا چند لحظه صبر كنيد...")
        Dim Rec_Layer As New DataTable
        Dim SQL_Layer As String
        Dim Add_Point As RALVELIN.GIS.GIS_Z_Point = Nothing
        ' Builds the label text for each point. A Distance below 1000, such as 850, is shown in
        ' metres. Larger values are divided by 1000 and shown in kilometres. A null Distance makes
        ' the whole concatenation null, so isnull turns it into an empty description.
        Dim Z_Des As String = ",isnull('" & "فاصله تا دفتر " & " ' + Case When Distance < 1000 then Ltrim(Distance) + ' متر' else Ltrim(Distance/1000) + ' کیلومتر' end,'') as Description"
        SQL_Layer = "           Select Noe_Layer,Name_Layer,Code_Point,Name_Point" & Z_Des & ",location.Long, location.Lat From V_Map" & " Where Noe_Layer = " & RALVELIN.GIS.GIS_Layer.enuLayer.Cartable & " AND Code_Point =" & Val(Code_Shobe)
        If SQL_Filter <> Nothing Then
            ' SQL_Filter is appended raw after the branch filter, so it must begin with its own
            ' AND. UNION also drops the office row if the filter returns it again.
            SQL_Layer = "Select * From (" & SQL_Layer & ") as A Union Select Noe_Layer,Name_Layer,Code_Point,Name_Point" & Z_Des & ",location.Long, location.Lat From V_Map Where Code_Point > 0 " & Filter_Shobe("V_Map", True) & SQL_Filter
        End If
        If E_Data.Open_Data(MeForm, Rec_Layer, SQL_Layer) = False Then
            E_Public.Mdl_Wait_Remove(MeForm)
            Return False
        End If

        Dim Z_Map As New RALVELIN.GIS.GIS_MAP(Rec_Layer, Zoom_Location)
        '
        Dim Z_First As Boolean = False
        ' The form is created only on the first call. Z_First tells SET_New whether it is setting
        ' up a fresh window or reusing one.
        If Z_Form_Map Is Nothing Then
            Z_Form_Map = New RALVELIN.GIS.frm_Map(E_Error, E_Public)
            Z_First = True
        End If
        '
        If Z_Form_Map.SET_New(Z_Map, Z_First, IS_All, Add_Point, ADD_Location) = True Then
            ' A point whose X plus Y is zero counts as "nothing picked", and ADD_Location is left
            ' unchanged.
            If (Add_Point.X + Add_Point.Y) <> 0 Then ADD_Location = Add_Point
            E_Public.Mdl_Wait_Remove(MeForm)
            Return True
        End If
        E_Public.Mdl_Wait_Remove(MeForm)
        Return False
    End Function
End Module
