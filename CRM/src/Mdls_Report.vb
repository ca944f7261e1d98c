Imports RALVELIN.Error
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Strings
Imports CRM.Z_MVC.MVC_Classes.Table_Type
Imports RALVELIN.EMVC.EMVC
Imports CRM.Z_MVC.MVC_Classes
Imports RALVELIN.Data
Imports RALVELIN.Public
Imports RALVELIN.Tools
Imports RALVELIN.EMVC
Imports CRM.Z_MVC
Imports System.Data.SqlClient
Module Mdls_Report
    Dim Table_SQL As New Dictionary(Of Integer, Table_SQL_Class)
    Public Function Mdl_Reprot_Load(ByVal MeForm As Form, ByVal Rpt_Dataset As DataSet, ByVal Rpt_Name As String, ByVal Report_Caption As String, Optional ByVal Print_Filter_String As String = "", Optional ByVal IS_Preview As Boolean = True) As Boolean
        Try
            If E_User.Mdl_User_Report() = False Then
                Return False
            End If

            Dim My_Adapter As New SqlDataAdapter
            My_Adapter.SelectCommand = New SqlClient.SqlCommand("Select '" & E_User.z_User.Code_User & " " & Now.ToString & "' as [كليد كاربري],'" & MeDate & "' as [تاريخ چاپ], '" & Replace(E_Public.Company_Name, "'", "''") & "' as [نام شركت] ,'" & Replace(E_Public.Company_Desc, "'", "''") & "' as [توضيحات شركت],'" & Replace(E_Public.Company_ADD, "'", "''") & "' as [آدرس شركت], '" & Replace(Print_Filter_String, "'", "''") & "' as [فيلترها], Company_Logo as [آرم شرکت],'" & Replace(Report_Caption, "'", "''") & "' As [عنوان] From S_Setting", E_Data.Con)
            My_Adapter.Fill(Rpt_Dataset, "تنظيمات")
            E_Public.User_Log(User.ZS_User_Log.Print, Nothing, MeForm.Text)
            Dim MdlsReport As New RALVELIN.Tools.Report(Dir_Report)
            Return MdlsReport.Reprot_Load(MeForm, Rpt_Dataset, Rpt_Name, Report_Caption, Print_Filter_String)
        Catch ex As Exception
            E_Error.Error_Box(ex, MeForm)
            Return False
        End Try
    End Function
    Public Function Report_Class(ByVal Meform As Form, ByVal Noe_Table As Table_Type, ByRef Rpt_Dataset As DataSet, Optional ByRef List_Types As Table_Type() = Nothing, Optional ByVal Filter_SQL As String = Nothing, Optional ByVal Name_tmp_G_Report As String = Nothing) As String
        Try
            If List_Types Is Nothing Then
                ReDim List_Types(0)
                List_Types(0) = Noe_Table
            End If
            Dim MyCO As RALVELIN.EMVC.EMVC = Load_Class(Noe_Table)
            If MyCO Is Nothing Then Return Nothing
            If Name_tmp_G_Report <> Nothing Then MyCO.Z_Name_Table = Name_tmp_G_Report & " AS " & MyCO.Z_Name_Table

            If Filter_SQL <> Nothing Then Filter_SQL = Filter_SQL.Replace("XXXPX", MyCO.Z_Name_PK)

            Dim My_SQL As String = MyCO.RENMENO_Report(Filter_SQL).Replace("@STType", Noe_Table)

            Dim My_Adapter As New SqlDataAdapter
            My_Adapter.SelectCommand = New SqlClient.SqlCommand(My_SQL, E_Data.Con)
            My_Adapter.Fill(Rpt_Dataset, MyCO.Z_Caption)

            Dim My_Objects = MyCO.List_Objects
            For I As Integer = 0 To My_Objects.Length - 1
                If My_Objects(I).IS_Print = True Then
                    Select Case My_Objects(I).xDataType
                        Case V_Object.DataType.Com_Table
                            Dim Find_type As Boolean = False
                            For II As Integer = 0 To List_Types.Length - 1
                                If List_Types(II) = My_Objects(I).Z_Type Then
                                    Find_type = True
                                    Dim MyC As RALVELIN.EMVC.EMVC = Load_Class(List_Types(II))
                                    If MyC Is Nothing Then Return Nothing
                                    Dim Filter_SQL_Link As String = " AND XXXPX in(Select " & My_Objects(I).DB_Name & " From " & MyCO.Z_Name_Table & " Where  " & MyCO.Z_Name_PK & "> 0 " & Filter_SQL & ")"
                                    If Filter_SQL_Link <> Nothing Then Filter_SQL_Link = Filter_SQL_Link.Replace("XXXPX", MyC.Z_Name_PK)
                                    My_SQL = MyC.RENMENO_Report(Filter_SQL_Link)
                                    Table_SQL.Add(Table_SQL.Count, New Table_SQL_Class(Noe_Table, MyC.Z_Name_Table, MyC.Z_Caption, My_SQL))
                                    Exit For
                                End If
                            Next
                            If Find_type = False Then

                                ReDim Preserve List_Types(List_Types.Length)
                                List_Types(List_Types.Length - 1) = My_Objects(I).Z_Type
                                Dim Filter_SQL_Link As String = " AND XXXPX in(Select " & My_Objects(I).DB_Name & " From " & MyCO.Z_Name_Table & " Where  " & MyCO.Z_Name_PK & "> 0 " & Filter_SQL & ")"
                                My_SQL = Report_Class(Meform, My_Objects(I).Z_Type, Rpt_Dataset, List_Types, Filter_SQL_Link)
                            End If
                        Case Else

                    End Select

                End If
            Next
            Return My_SQL
        Catch ex As Exception
            E_Error.Error_Box(ex, Meform)
            Return Nothing
        End Try
    End Function
    Public Sub Report_ALL_Form(ByVal Meform As Form, ByVal Noe_Table As Table_Type, Optional ByVal Code_Data As Long = 0, Optional ByVal Filter_SQL As String = Nothing, Optional ByVal Name_tmp_G_Report As String = Nothing, Optional ByVal Name_Report As String = Nothing)
        Dim Rpt_Dataset As New DataSet
        Dim MyCO As RALVELIN.EMVC.EMVC
        Dim E_Parameters As New Databank.RALVELIN_ParametrCollection

        MyCO = Load_Class(Noe_Table)
        If Code_Data > 0 Then
            Filter_SQL &= " AND " & MyCO.Z_Name_PK & " = " & Code_Data
        End If
        If Name_Report = Nothing Then Name_Report = MyCO.Z_Name_Table
        If Name_tmp_G_Report <> Nothing Then MyCO.Z_Name_Table = Name_tmp_G_Report & " AS " & MyCO.Z_Name_Table
        Table_SQL.Clear()
        Report_Class(Meform, Noe_Table, Rpt_Dataset, Nothing, Filter_SQL, Name_tmp_G_Report)
        If MyCO.Z_Type_SUB Then
            Dim Filter_SQL_SUB As String = " AND " & MyCO.Z_Name_PK & " in(Select " & MyCO.Z_Name_PK & " From " & MyCO.Z_Name_Table & " Where  " & MyCO.Z_Name_PK & "> 0 " & Filter_SQL & ")"
            Report_Class(Meform, MyCO.Z_Type_SUB, Rpt_Dataset, Nothing, Filter_SQL_SUB)
        End If

        Dim My_Adapter As New SqlDataAdapter
        For I As Integer = 0 To Table_SQL.Count - 1
            My_Adapter.SelectCommand = New SqlClient.SqlCommand(Table_SQL(I).xSQL, E_Data.Con)
            My_Adapter.Fill(Rpt_Dataset, Table_SQL(I).xCaption)
        Next
        Mdl_Reprot_Load(Meform, Rpt_Dataset, Name_Report, "گزارش " & MyCO.Z_Caption)
    End Sub

    Public Function Get_Custume_Report(ByVal MeForm As Form, ByVal Name_Table As String) As String
        Dim Rpt As New DataTable
        Dim Filter_SQL As String = ""
        Dim My_SQL As String = "Select cColumn,cDescription,user_type_id,max_length,is_nullable from V_Table_Column Where cTable = '" & Replace(Name_Table, "'", "''") & "' AND LEFT(cColumn,4) = 'ECO_'"
        If E_Data.Open_Data(MeForm, Rpt, My_SQL, True) = False Then
            Return Nothing
        End If
        For I As Integer = 0 To Rpt.Rows.Count - 1
            Dim My_Co As String() = Split(Rpt.Rows(I).Item(1) & " ", ",")
            If My_Co.Length <> 3 Then
                Exit For
            End If
            Dim xId As Double = Val(My_Co(0))
            If xId = 6 Then
                Filter_SQL &= "," & Rpt.Rows(I).Item(0) & " as [" & My_Co(2) & "],dbo.Get_Child(" & Rpt.Rows(I).Item(0) & ") as [عنوان " & My_Co(2) & "]"
            Else
                Filter_SQL &= "," & Rpt.Rows(I).Item(0) & " as [" & My_Co(2) & "]"
            End If

        Next
        Get_Custume_Report = Filter_SQL
    End Function

    Public Sub MDL_Chart_Load(ByVal MeForm As Form, ByVal Chart_SQL_String As String, ByVal is_Price As Boolean, ByVal Report_Caption As String)

        Dim My_Adapter As New SqlDataAdapter
        Dim Chart_datatable As New DataTable("تنظیمات")
        Dim Print_Filter_String As String = ""
        Dim My_SQL As String = "Select '" & E_User.z_User.Code_User & " " & Now.ToString & "' as [كليد كاربري],'" & MeDate & "' as [تاريخ چاپ], '" & Replace(E_Public.Company_Name, "'", "''") & "' as [نام شركت] ,'" & Replace(E_Public.Company_Desc, "'", "''") & "' as [توضيحات شركت],'" & Replace(E_Public.Company_ADD, "'", "''") & "' as [آدرس شركت], '" & Print_Filter_String & "' as [فيلترها], Company_Logo as [آرم شرکت],'" & Replace(Report_Caption, "'", "''") & "' As [عنوان] From S_Setting"
        If E_Data.Open_Data(MeForm, Chart_datatable, My_SQL, True) = False Then
            Exit Sub
        End If
        Dim MdlsChart As New RALVELIN.Tools.Report(Dir_Report)
        MdlsChart.Chart_Load(MeForm, Chart_SQL_String, Chart_datatable, is_Price, Report_Caption, "گزارش آماری")
    End Sub
    Public Function Get_Groh_List(ByVal Meform As Form, ByVal Code_Groh As Long) As String
        Dim My_SQL As String = " Declare @Code int = " & Code_Groh & vbCrLf
        My_SQL &= " Declare @NG varchar(50),@Code_K_GH int" & vbCrLf
        My_SQL &= " Select @NG =NG From K_Groh Where Code_K_Groh =@Code" & vbCrLf
        My_SQL &= " Select @Code_K_GH=Code_K_Groh From K_Groh Where Code_K_GH = @Code" & vbCrLf
        My_SQL &= " If @Code_K_GH Is null begin" & vbCrLf
        My_SQL &= " Select * From K_Groh Where Code_K_Groh =@Code" & vbCrLf
        My_SQL &= " End" & vbCrLf
        My_SQL &= " If @Code_K_GH Is Not null begin" & vbCrLf
        My_SQL &= " Select * From K_Groh Where LEFT(NG,len(@NG)) = @NG" & vbCrLf
        My_SQL &= " End" & vbCrLf

        Dim MyTabel As New DataTable
        Dim Mylist As String = "0"
        If E_Data.Open_Data(Meform, MyTabel, My_SQL, True) = False Then
            Return "0"
        End If
        For I As Integer = 0 To MyTabel.Rows.Count - 1
            Mylist &= ", " & MyTabel.Rows(I).Item(0).ToString
        Next
        If Mylist <> "0" Then Mylist = Mid(Mylist, 3)
        Get_Groh_List = Mylist
    End Function
    Public Function Get_Groh_List_Kala(ByVal Meform As Form, ByVal Code_Groh As Long) As String
        Dim My_SQL As String = " Declare @Code int = " & Code_Groh & vbCrLf
        My_SQL &= " Declare @NG varchar(50),@Code_K_GH int" & vbCrLf
        My_SQL &= " Select @NG =NG From V_T_Groh Where Code_A_T_Groh =@Code" & vbCrLf
        My_SQL &= " Select @Code_K_GH=Code_A_T_Groh From V_T_Groh Where Code_A_GH = @Code" & vbCrLf
        My_SQL &= " If @Code_K_GH Is null begin" & vbCrLf
        My_SQL &= " Select * From V_T_Groh Where Code_A_T_Groh =@Code" & vbCrLf
        My_SQL &= " End" & vbCrLf
        My_SQL &= " If @Code_K_GH Is Not null begin" & vbCrLf
        My_SQL &= " Select * From V_T_Groh Where LEFT(NG,len(@NG)) = @NG" & vbCrLf
        My_SQL &= " End" & vbCrLf

        Dim MyTabel As New DataTable
        Dim Mylist As String = "0"
        If E_Data.Open_Data(Meform, MyTabel, My_SQL, True) = False Then
            Return "0"
        End If
        For I As Integer = 0 To MyTabel.Rows.Count - 1
            Mylist &= ", " & MyTabel.Rows(I).Item(0).ToString
        Next
        If Mylist <> "0" Then Mylist = Mid(Mylist, 3)
        Get_Groh_List_Kala = Mylist
    End Function
    Public Function MDL_Report_S_Tamas(ByVal Meform As Form, ByVal IS_Report As Boolean, ByVal Filter_C_Tamas As String, Optional ByVal Table_C_Tamas As String = "C_Tamas", Optional ByVal Code_MA As String = " >0 ", Optional ByVal C_Tamas_R As String = "C_Tamas") As String
        Dim My_Adapter As New SqlDataAdapter
        Dim Rpt_Dataset As New DataSet
        Dim My_SQL As String

        My_SQL = "SELECT Code_C_Tamas as [کد],Date_C_Tamas as [تاریخ تماس],Time_C_Tamas as [ساعت تماس],Tel_C_Tamas as [تلفن تماس],Name_C_Tamas as [نام],Fori as [فوریت]"
        My_SQL &= " ,Code_KH as [کد خیر],Code_S as [کد صندوق],Code_M as [کد پرونده],dbo.Get_Child(Code_SL_Noe) as [نوع تماس],dbo.Get_Child(Code_SL_Elat) as [علت تماس],dbo.Get_Child(Code_SL_Natije) as [نتیجه],Matn_C_Tamas as [توضیحات]"
        My_SQL &= " ,BGN as [وضعیت] ,Code_Shobe as [کد شعبه] ,Code_User as [کد کاربر] ,Date_Update as [تاریخ آخرین تغییرات] ,Save_Setting  "

        My_SQL &= " FROM " & Table_C_Tamas & " Where Code_C_Tamas > 0 " & Filter_C_Tamas
        If IS_Report Then
            If E_Data.Open_Data(Meform, Rpt_Dataset, My_SQL, , "تماسها") = False Then
                Return Nothing
            End If
            Mdl_Reprot_Load(Meform, Rpt_Dataset, C_Tamas_R, "گزارش تماسها")
        End If
        Return My_SQL
    End Function
    Public Structure Table_SQL_Class
        Dim xType As Table_Type
        Dim xName As String
        Dim xCaption As String
        Dim xSQL As String
        Sub New(ByVal xType As Table_Type, ByVal xName As String, ByVal xCaption As String, ByVal xSQL As String)
            Me.xType = xType
            Me.xName = xName
            Me.xCaption = xCaption
            Me.xSQL = xSQL

        End Sub
    End Structure
End Module
