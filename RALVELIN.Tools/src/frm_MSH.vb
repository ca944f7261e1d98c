Imports System.Windows.Forms
''' <summary>
''' فرم نمایش لیست اطلاعات
''' </summary>
''' <remarks></remarks>
Partial Public Class frm_MSH
  ''' <summary>
  ''' نام جدول
  ''' </summary>
  ''' <remarks></remarks>
  Private Name_Table As String
  ''' <summary>
  ''' جهت اعمال شرط برای نمایش اطلاعات
  ''' </summary>
  ''' <remarks></remarks>
  Private xSQL_Filter As String
  ''' <summary>
  ''' کد انتخابی
  ''' </summary>
  ''' <remarks></remarks>
  Private Long_Code_Return As Long
  ''' <summary>
  ''' متغیر شیء لیست
  ''' </summary>
  ''' <remarks></remarks>
  Private xView_Object As Tools.FM_View_List
  ''' <summary>
  ''' نمایش اطلاعات رکوردهای جدول
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub SMP() Handles MSH.RENMENO
    RENMENO()
  End Sub
  ''' <summary>
  ''' متن شرط فیلتر برای جستجو
  ''' </summary>
  ''' <param name="Succ">در صورت ثبت موفق مقدار درست و در صورت ثبت ناموفق مقدار غلط را دارد</param>
  ''' <param name="Is_View_Table">در صورتی که به صورت لیست است مقدار درست و در صورتی که به شکل کارتکس است مقدار غلط است</param>
  ''' <returns>متن شرط فیلتر برای جستجو</returns>
  ''' <remarks></remarks>
  Private Function SQLWhere(ByVal Succ As Boolean, ByVal Is_View_Table As Boolean) As String
    Dim WHERE_Str As String = Nothing
    Dim W_Code As String = Nothing
    Dim xF As String = xView_Object.xFind.Find_SQL(MSH.Find_text)
    ' Nothing strings add no text, so the result is the fixed filter followed by the search
    ' clause.
    SQLWhere = xSQL_Filter & xF & WHERE_Str & W_Code
  End Function
  ''' <summary>
  ''' آماده سازی قبل از نمایش اطلاعات برای ثبت اطلاعات جهت فراخواندن پیامک
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub TMI_Voip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TMI_Voip.Click
    ' cmdVOIP is hidden by default but stays Enabled, so this menu item still passes the Enabled
    ' check in cmdVOIP_Click.
    cmdVOIP_Click(cmdVOIP, Nothing)
  End Sub
  Private Sub frm_MSH_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    MSH.Grid.Focus()
  End Sub
  Private Sub frm_MSH_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, MSH.Click
    Me.BringToFront()
  End Sub
  ''' <summary>
  ''' دکمه خروج 
  ''' </summary>
  ''' <param name="sender">شیء کنترل دکمه خروج</param>
  ''' <param name="e">آرگومان ذخیره کننده اطلاعات و رویداد دکمه خروج</param>
  ''' <remarks></remarks>
  Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
    Me.Visible = False
    MyBase.Dispose()
  End Sub
  ''' <summary>
  ''' سازنده لیست
  ''' </summary>
  ''' <param name="MdiMainForm">فرم مادر</param>
  ''' <param name="xView_Object">نام کلاس لیست </param>
  ''' <param name="Name_Table">نام جدول انتخاب شده</param>
  ''' <param name="Main_IS_Select">اگر در حالت انتخاب باشد </param>
  ''' <param name="SQL_Filter">نوع فیلتر انتخابی</param>
  ''' <param name="MSH_Code">برگشت کد انتخاب شده در فرم جستجو</param>
  ''' <remarks></remarks>
  Public Sub New(ByVal MdiMainForm As Form, ByVal xView_Object As FM_View_List, ByVal Name_Table As String, ByVal Main_IS_Select As Boolean, ByVal SQL_Filter As String, Optional ByRef MSH_Code As Long = 0)
    MyBase.New()
    Me.xView_Object = xView_Object
    Me.Name_Table = Name_Table
    xSQL_Filter = SQL_Filter
    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call
    Me.Width = 1100
    MSH.TOPCOUNT_List.Visible = True
    cmdSelect.Visible = Main_IS_Select
    cmdPrint.Visible = False
    MSH.BGN.Visible = False
    Me.ShowInTaskbar = True
    ' The grid is loaded before the form is shown, so the Load handler already sees the rows.
    RENMENO()
    ' In select mode the constructor itself blocks in ShowDialog, so New returns only after the
    ' dialog closes. MSH_Code changes only when the dialog closed with OK; otherwise the caller's
    ' value is kept.
    If Main_IS_Select = True Then
      If Me.ShowDialog = DialogResult.OK Then
        MSH_Code = Long_Code_Return
      End If
    Else
      ' A form must stop being top level before it can be added to another form's Controls.
      Me.TopLevel = False
      MdiMainForm.Controls.Add(Me)
      Me.BringToFront()
      ' Centers inside the parent. The division gives a Double that is rounded on assignment; a
      ' parent 1300 wide and a form 1100 wide give Left 100.
      Me.Top = (MdiMainForm.Height - Me.Height) / 2
      Me.Left = (MdiMainForm.Width - Me.Width) / 2
      Me.Show()
    End If
  End Sub
  ''' <summary>
  ''' مقدار رکوردهای نمایش داده شده
  ''' </summary>
  ''' <returns>مقدار رکوردهای نمایش داده شده</returns>
  ''' <remarks></remarks>
  Public Function Count_STR() As String
    Count_STR = "تعداد رکوردهای نمایش داده شده :"
  End Function

  Private Sub frm_MSH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    ' The last row is selected only when rows were loaded.
    If Not (MSH.RowCount > 0) Then Exit Sub
    MSH.Grid.Row = MSH.RowCount - 1
    MSH.Focus()
    MSH.Grid.[Select]()

  End Sub
  ''' <summary>
  ''' تغییر اندازه پنجره
  ''' </summary>
  ''' <param name="sender">شیء پنجره</param>
  ''' <param name="e">آرگومان تغییر اندازه پنجره</param>
  ''' <remarks>اگر اندازه پنجره خیلی کوچک شود</remarks>
  Private Sub frm_MSH_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
    ' Setting Width here raises Resize again, which then passes because the width already meets
    ' the minimum.
    If cmdSelect.Visible And Me.Width < 650 Then
      Me.Width = 650

    ElseIf Not cmdSelect.Visible And Me.Width < 550 Then
      Me.Width = 550
    End If
  End Sub
  ''' <summary>
  ''' دو بار کلیک موس
  ''' </summary>
  ''' <param name="sender">شیء دو بار کلیک موس</param>
  ''' <param name="e">آرگومان دو بار کلیک موس</param>
  ''' <remarks>برای ثبت اطلاعات یا ویرایش اطلاعات</remarks>
  Private Sub MSH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSH.DoubleClick
    If cmdSelect.Visible Then
      cmdSelect_Click(cmdSelect, Nothing)
    Else
      CmdEdit_Click(CmdEdit, Nothing)
    End If
  End Sub

  ''' <summary>
  ''' فشار کلید در لیست
  ''' </summary>
  ''' <param name="sender">شیء فشار کلید</param>
  ''' <param name="e">به همراه اطلاعات آرگومان </param>
  ''' <remarks>ثبت یا ویرایش یا انتخاب اطلاعات صورت گیرد</remarks>
  Private Sub MSH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MSH.KeyDown
    If e.KeyCode = Keys.Enter Then
      If e.Control Then
        ' Ctrl+Enter always goes to select, which does nothing unless the select button is shown.
        cmdSelect_Click(cmdSelect, Nothing)
      Else
        If cmdSelect.Visible Then
          cmdSelect_Click(cmdSelect, Nothing)
        Else
          CmdEdit_Click(CmdEdit, Nothing)
        End If
      End If
    End If
  End Sub
  ''' <summary>
  ''' دکمه انتخاب
  ''' </summary>
  ''' <param name="sender">شیء کنترل</param>
  ''' <param name="e">آرگومان دکمه انتخاب</param>
  ''' <remarks></remarks>
  Public Sub cmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
    ' Ctrl+Enter and double-click call this even when the button is hidden, so this guard keeps
    ' list mode from closing the form.
    If cmdSelect.Visible = False Then Return
    If MSH.RowCount < 1 Then Exit Sub
    ' The first column must hold the record code.
    If MSH.CurrentValue(0) Is Nothing Then Exit Sub
    Long_Code_Return = MSH.CurrentValue(0)
    ' Setting DialogResult closes the modal form, and the constructor then copies Long_Code_Return
    ' into MSH_Code.
    DialogResult = DialogResult.OK
  End Sub

  ''' <summary>
  ''' آماده سازی قبل از نمایش اطلاعات برای ثبت 
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub TMI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TMI_Delet.Click, TMI_Edit.Click, TMI_New.Click, TMI_Print.Click, TMI_Kartex.Click
    '-------------------حذف اطلاعات
    Select Case sender.Name
      ' Items are matched by Name through late binding, so the sender must expose a Name property.
      Case TMI_Delet.Name
        cmdDelete_Click(cmdDelete, e)
      Case TMI_Edit.Name
        CmdEdit_Click(CmdEdit, e)
      Case TMI_New.Name
        CmdNew_Click(CmdEdit, e)
      Case TMI_Print.Name
        cmdPrint_Click(cmdPrint, e)
    End Select
  End Sub
  ''' <summary>
  ''' دکمه حذف
  ''' </summary>
  ''' <param name="sender">کنترل دکمه حذف</param>
  ''' <param name="e">آرگومان دکمه حذف</param>
  ''' <remarks></remarks>
  Public Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
    If MSH.RowCount < 1 Then Exit Sub
    ' Only rows with a positive code can be deleted. The permission check comes before the
    ' confirmation, and the log and reload run only when MsgBox_Delete reports success.
    If MSH.CurrentValue(0) > 0 Then
      If Not Mdl_Public.RALVELIN_User.Mdl_User_Delete Then Exit Sub
      ' The row's key column is ID_Code, as frm_FM_New saves it.
      If Mdl_Public.E_Data.MsgBox_Delete(Me, Me.Name_Table, "ID_Code", Val(MSH.CurrentDataRow(0)), "", "", True, False) Then
        Mdl_Public.E_Public.User_Log(RALVELIN.Public.User.ZS_User_Log.Delete, Val(MSH.CurrentDataRow(0)), Me.Text)
        RENMENO()
      End If
    End If

  End Sub
  ''' <summary>
  ''' رویداد فعال شدن منوی راست کلیک
  ''' </summary>
  ''' <param name="sender">شیء منو</param>
  ''' <param name="e">به همراه اطلاعات آرگومان</param>
  ''' <remarks></remarks>
  Private Sub CMS_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CMS.Opening
    ' Items are only disabled here. Nothing in this form enables them again, so an item stays off
    ' once its button was hidden or disabled at any opening.
    If Not (CmdEdit.Enabled) Or Not (CmdEdit.Visible) Then TMI_Edit.Enabled = False
    If Not (CmdNew.Enabled) Or Not (CmdNew.Visible) Then TMI_New.Enabled = False
    If Not (cmdDelete.Enabled) Or Not (cmdDelete.Visible) Then TMI_Delet.Enabled = False
    If Not (cmdPrint.Enabled) Or Not (cmdPrint.Visible) Then TMI_Print.Enabled = False
  End Sub
  ''' <summary>
  ''' ثبت یا ویرایش اطلاعات
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub SMN(Optional ByVal Edit_Code As Long = 0, Optional ByVal IS_Copy As Boolean = False)
    Mdl_Public.E_Public.Mdl_Wait(Me, "لطفا منتظر باشید ...")
    Dim xSMN As frm_FM_New = Nothing
    Try
      xSMN = New frm_FM_New(Name_Table, Edit_Code, xView_Object.Encript_Pass, xView_Object.Pass_Atach, IS_Copy)
      ' The list reloads only when the entry form returns Yes; any other result leaves the grid as
      ' it is.
      If xSMN.ShowDialog = DialogResult.Yes Then
        RENMENO()
      End If
    Finally
      If xSMN IsNot Nothing Then xSMN.Dispose()
      Mdl_Public.E_Public.Mdl_Wait_Remove(Me)
    End Try
  End Sub
  ''' <summary>
  ''' نمایش اطلاعات جدول در لیست
  ''' </summary>
  Public Sub RENMENO()
    Dim xIndex As Integer
    ' xIndex stays 0 when the grid is empty, which later selects the last row.
    If MSH.Rows.Length > 0 Then
      xIndex = MSH.CurrentRowIndex
    End If
    Dim Is_Table As Boolean = True
    Dim xSearch As Boolean = False
    ' Any error from here on shows an error box instead of reaching the caller.
    On Error GoTo vErr
    Dim SQLSt As String = xView_Object.RENMENO(Name_Table, Name_Table, MSH.Find_text, Nothing)
    If SQLSt <> Nothing Then
      Dim xDT As DataTable = New DataTable
      Mdl_Public.E_Data.Open_Data(Me, xDT, SQLSt, True)
      MSH.Initialize_DB(xDT, False, "", "", "")
    End If
    xView_Object.xFind.Fill_Find(MSH.CMB_Find)
    If MSH.RowCount <= 0 Then Exit Sub
    ' The old row is restored only when it lay strictly between the first and last rows. Row 0,
    ' the last row, or a row past the new end all land on the last row. With 10 rows, old row 3
    ' stays 3 and old row 0 goes to 9.
    If xIndex > 0 And xIndex < MSH.RowCount - 1 Then
      MSH.Grid.Row = xIndex
    Else
      MSH.Grid.Row = MSH.RowCount - 1
    End If
    MSH.Focus()
    MSH.Grid.[Select]()
    MSH.Resize_Grid(xView_Object.xFind.Resize_Grid, "")
    ' Keeps a successful load from falling into the error handler below.
    Exit Sub
vErr:
    Mdl_Public.E_Error.Error_Box(Err, Me, "خطا در نمایش لیست اطلاعات ـ " & Me.Text, True, "")
  End Sub
  ''' <summary>
  ''' دکمه جدید در فرم لیست
  ''' </summary>
  ''' <param name="sender">کنترل دکمه جدید</param>
  ''' <param name="e">آرگومان دکمه جدید</param>
  ''' <remarks></remarks>
  Public Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
    SMN()
  End Sub
  ''' <summary>
  ''' دکمه ویرایش در فرم لیست
  ''' </summary>
  ''' <param name="sender">کنترل دکمه ویرایش</param>
  ''' <param name="e">آرگومال دکمه ویرایش</param>
  ''' <remarks></remarks>
  Public Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
    If MSH.Rows.Length = 0 Then Exit Sub
    If MSH.CurrentValue(0) > 0 Then SMN(Val(MSH.CurrentDataRow(0)))
  End Sub
  ''' <summary>
  ''' دکمه پیام کوتاه
  ''' </summary>
  ''' <param name="sender">شیء پیامک</param>
  ''' <param name="e">آرگومان پیامک</param>
  ''' <remarks></remarks>
  Public Sub cmdSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSMS.Click
    If sender.Enabled = False Then Exit Sub
    If MSH.Rows.Length = 0 Then Exit Sub
    xView_Object.SMS_Load(Val(MSH.CurrentDataRow(0)))
  End Sub
  ''' <summary>
  ''' دکمه چاپ
  ''' </summary>
  ''' <param name="sender">شیء چاپ</param>
  ''' <param name="e">آرگومان چاپ</param>
  ''' <remarks></remarks>
  Public Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
    If sender.Enabled = False Then Exit Sub
    If MSH.Rows.Length = 0 Then Exit Sub
    xView_Object.Report_Load(Val(MSH.CurrentDataRow(0)))
  End Sub
  ''' <summary>
  ''' دکمه پاسخگویی
  ''' </summary>
  ''' <param name="sender">شیء پاسخگویی</param>
  ''' <param name="e">آرگومان پاسخگویی</param>
  ''' <remarks></remarks>
  Public Sub cmdVOIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVOIP.Click
    If sender.Enabled = False Then Exit Sub
    If MSH.Rows.Length = 0 Then Exit Sub
    xView_Object.Voip_Load(Val(MSH.CurrentDataRow(0)))
  End Sub
  ''' <summary>
  ''' دکمه کپی رکورد 
  ''' </summary>
  ''' <param name="sender">شیء کپی</param>
  ''' <param name="e">آرگومان کپی</param>
  ''' <remarks></remarks>
  Private Sub TMI_Copy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TMI_Copy.Click
    If sender.Enabled = False Then Exit Sub
    If MSH.Rows.Length = 0 Then Exit Sub
    ' Copy creates a new record, so it needs the create permission.
    If Not Mdl_Public.RALVELIN_User.Mdl_User_New Then Exit Sub
    SMN(Val(MSH.CurrentDataRow(0)), True)
  End Sub
End Class
