' Shows a report grid over a temporary table whose name is passed in, and prints it, with the
' behavior chosen by the report type. The constructor stores the table name, report type and
' caption, then gives the grid its connection. On Load the error label is cleared and RENMENO
' runs, which hands grid loading to MDL_RENMENO.RENMENO_Classes for the contact types. Printing
' either queries the temporary table into a DataSet and passes it to the report loader, or, for
' call logs, calls a dedicated report routine. RENMENO_S_Tamas registers search columns in xFind
' and builds the grid query, and Filter_SQL supplies its extra WHERE clauses.
Imports RALVELIN.Public
Imports RALVELIN.EMVC
Imports RALVELIN.Tools

Public Class frm_Prv
    ''' <summary>
    ''' Holds the column definitions registered by RENMENO_S_Tamas, so New_List must run before
    ''' Select_SQL or Find_SQL is read.
    ''' </summary>
    Dim xFind As New Find_Object
    Dim MainName As String
    Dim MainTableName As String
    Dim Name_tmp_G_Report As String
    Dim Noe_Report As Z_MVC.MVC_Classes.Table_Type
    Dim xCls_Object As EMVC
    ''' <summary>
    ''' Joins the caller's filter, the clause xFind builds from the grid's find text and, when
    ''' IS_Sub_Data is set, the user filter for MainTableName. The pieces are concatenated with no
    ''' separator, so each must bring its own leading connector to follow an existing WHERE.
    ''' </summary>
    Private Function Filter_SQL(ByVal SQL_Filter As String, ByVal IS_Sub_Data As Boolean _
                                , ByVal IS_Shobe_Filter As Boolean) As String
        Dim SQL_SHOBE As String = Nothing
        Dim SQL_REMOVE As String = Nothing
        Dim SQL_New_Fnd As String
        Dim Sql_Sub_User As String = Nothing

        SQL_New_Fnd = xFind.Find_SQL(MSH.Find_text)

        If IS_Sub_Data Then
            Sql_Sub_User = Filter_User_Vahed(MainTableName)
        End If

        Filter_SQL = SQL_Filter & SQL_New_Fnd & SQL_REMOVE & Sql_Sub_User
    End Function

    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
#Region " Warnings ------------------------------------------------ "
    Public Sub New(ByVal Name_tmp_G_Report As String, ByVal Noe_Report As Z_MVC.MVC_Classes.Table_Type, ByVal zCaption As String)
        MyBase.New()
        InitializeComponent()

        Me.Noe_Report = Noe_Report
        Me.Name_tmp_G_Report = Name_tmp_G_Report
        Me.Text = zCaption
        ' The grid connection is set here because the Load event runs after the constructor and
        ' loads the grid through RENMENO.
        MSH.xCon = E_Data.Con
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        lbl_Error.Text = ""
        RENMENO("")
    End Sub
    Private Sub MSH_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles MSH.DoubleClick
        cmdSelect_Click(cmdSelect, Nothing)
    End Sub

    ''' <summary>
    ''' Enter with Ctrl calls cmdSelect_Click directly, but that method still returns at once when
    ''' the button is hidden, so both branches act alike.
    ''' </summary>
    Private Sub DGW_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MSH.KeyDown
        If e.KeyCode = Keys.Enter Then
            If e.Control Then
                cmdSelect_Click(cmdSelect, Nothing)
            Else
                If cmdSelect.Visible Then
                    cmdSelect_Click(cmdSelect, Nothing)
                Else

                End If


            End If

        End If
    End Sub
    ''' <summary>
    ''' Reads the first column of the current row as the ID, and only when the button is visible,
    ''' the grid has rows and a current row exists.
    ''' </summary>
    Public Sub cmdSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSelect.Click
        Dim StrID As String = ""
        If cmdSelect.Visible = False Then Exit Sub
        If MSH.RowCount = 0 Then Exit Sub
        If MSH.CurrentDataRow Is Nothing Then Exit Sub

        StrID = MSH.CurrentDataRow(0)
        Select Case Noe_Report
            Case Z_MVC.MVC_Classes.Table_Type.Console_User_OP


            Case Else

        End Select


    End Sub
#End Region ' Warnings --------------------------------------------- 
    Public Sub cmdPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrint.Click
        'Naghsh(s) RPT File Neme Repots
        Dim miAdapter As New SqlClient.SqlDataAdapter
        Dim miDs As New DataSet
        Dim RPT_File As String = Nothing

        Select Case Noe_Report
            Case Z_MVC.MVC_Classes.Table_Type.Console_User_OP  '200
                ' Column aliases become the report's display captions, and a failed load leaves
                ' the method before any report opens.
                If Not E_Data.Open_Data(Me, miDs _
                , "SELECT ID_SU AS [كد عمليات], Code_User AS [كد كاربر], DTF AS تاريخ, Name_Com AS [نام كامپيوتر]" _
                       & ", Noe_SU AS نوع,dbo.Get_User_OP(Noe_SU) as [نوع عمليات], Time_SU AS [تاريخ و ساعت], Code_SU AS [كد حذفي]" _
                       & ", Matn_SU AS توضيحات" _
                       & " FROM " & Name_tmp_G_Report, Nothing, "عمليات كاربران") Then
                    Exit Sub
                End If
                ' Names the report layout loaded at the end, and is left unset for the call-log
                ' type because its routine produces its own report.
                RPT_File = "C_User_OP"
            Case Z_MVC.MVC_Classes.Table_Type.Console_SMS_Send '500

                ' The alias S lets the per-row scalar subquery pass each row's Code_SMS and Mobile
                ' to dbo.FindSmsNumber.
                Dim Sql As String = "SELECT ID_Send as [كد],Code_SMS as [كد مخاطب],Mobile as [همراه],Onvan as [عنوان],(Select NameSms From dbo.FindSmsNumber(S.Code_SMS,S.Mobile)) as [نام گیرنده],Date_Send as [تاريخ],Matn_Send as [متن],Code_User as [كاربر],BGN as [وضعيت]" _
                       & " FROM " & Name_tmp_G_Report & " as S "
                If Not E_Data.Open_Data(Me, miDs, Sql, Nothing, "پیامکهای ارسالی") Then Exit Sub
                RPT_File = "CRM_SMS_Send"
            Case Z_MVC.MVC_Classes.Table_Type.Console_RENMENO_S_Tamas '102
                Mdls_Report.MDL_Report_S_Tamas(Me, True, "", Name_tmp_G_Report, " >0 ", "C_Tamas")
            Case Else
                Exit Sub
        End Select

        ' In VB a string compared with Nothing is treated as an empty string, so this is false
        ' both for Nothing and for "".
        If RPT_File <> Nothing Then
            Mdls_Report.Mdl_Reprot_Load(Me, miDs, RPT_File, Me.Text, "", True)
        End If
    End Sub
    ''' <summary>
    ''' Only types 102 and 100 load anything, and any runtime error is passed to E_Error.Error_Box,
    ''' labeled with the form caption.
    ''' </summary>
    Public Sub RENMENO(ByVal Sql_str As String)
        cmdSelect.Visible = True
        On Error GoTo Error_Frm
        Select Case Noe_Report
            ' The contact report (frm_G_Contacts) lists its filtered view through the contacts class.
            Case Z_MVC.MVC_Classes.Table_Type.Console_RENMENO_S_Tamas, Z_MVC.MVC_Classes.Table_Type.Contacts '102, 100

                MDL_RENMENO.RENMENO_Classes(Me, MSH, Noe_Report, xCls_Object, 0, False, Name_tmp_G_Report, Nothing)

        End Select
        ' Keeps the normal path from falling into the error handler.
        Exit Sub
Error_Frm:
        E_Error.Error_Box(Err, Me, "RENMENO_" & Me.Text, True, "")
    End Sub

    Public Sub RENMENO_S_Tamas(ByVal Sql_str As String)
        'Vahed Objects
        MainName = "RENMENO_S_Tamas"
        Me.Width = 1000
        ' MainTableName is both the alias of the temporary table and the key passed to
        ' Filter_User_Vahed and Custome_RENMENO, so it must be set before either is called.
        MainTableName = "C_Tamas"



        ' Each entry pairs a source column with its grid caption and the input kind used for
        ' searching it.
        xFind.New_List("Code_C_Tamas", "كد", Find_Object.Noe_Object.Number, -1, True)

        xFind.New_List("Code_SL_Noe", "نوع تماس", Find_Object.Noe_Object.Combo, -1, True)

        xFind.New_List("Tel_C_Tamas", "تلفن", Find_Object.Noe_Object.Text, -1, True)
        xFind.New_List("Name_C_Tamas", "مخاطب", Find_Object.Noe_Object.Text, -1, True)

        xFind.New_List("Code_SL_Elat", "علت تماس", Find_Object.Noe_Object.Combo, -1, True)

        xFind.New_List("Date_C_Tamas", "تاريخ تماس", Find_Object.Noe_Object.Date_, -1, True)

        xFind.New_List("Time_C_Tamas", "ساعت", Find_Object.Noe_Object.Text, -1, True)

        xFind.New_List("Matn_C_Tamas", "توضيحات", Find_Object.Noe_Object.Text, -1, True)

        ' Custom columns for this table are appended after the fixed ones, so they appear last in
        ' Select_SQL.
        xFind.New_List_Custome(Custome_RENMENO(MainTableName, 0))

        'Select  & SQL 
        Dim Sql As String = "Select  " & xFind.Select_SQL
        'From
        Sql = Sql & " from  " & Name_tmp_G_Report & " AS " & MainTableName & " Where Code_C_Tamas > 0 " & Filter_SQL("", True, True)
        Sql = Sql & " ORDER BY  Code_C_Tamas "
        ' The grid runs the finished query itself, using the connection assigned in the
        ' constructor.
        MSH.Initialize(Sql, True, "", "", "", -1, Nothing)
    End Sub

End Class
