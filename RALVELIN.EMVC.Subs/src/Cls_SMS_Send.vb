''' <summary>
''' Describes the SMS send table for the MVC_Classes base class. Each column is a V_Object holding
''' its database name, caption, data type and list-view setting, and the constructor fills in the
''' table-level metadata. The three functions build SQL text from these column objects rather than
''' from literal names, so changing a column's name here changes every generated statement. They
''' return text only, and whoever runs them supplies the values.
''' </summary>
Public Class Cls_SMS_Send
    Inherits MVC_Classes


#Region "Fields"


    ''' <summary>
    ''' Most columns use the overload ordered name, caption, data type, length, flag, view type.
    ''' Code_IPn and Code_User use another overload, with the data type last.
    ''' </summary>
    Public Property ID_Send As New V_Object("ID_Send", "شناسه", V_Object.DataType.tPrimaryKey, , True, V_Object.List_View_Type.Show)

    '-----------------------------------------------
    Public Property Code_SMS As New V_Object("Code_SMS", "کد پیام کوتاه", V_Object.DataType.tPrimaryKey, , , V_Object.List_View_Type.Show)
    '-----------------------------------------------
    Public Property Mobile As New V_Object("Mobile", "شماره گیرنده", V_Object.DataType.tMobile, , True, V_Object.List_View_Type.Show)
    '-----------------------------------------------
    Public Property Onvan As New V_Object("Onvan", "عنوان", V_Object.DataType.tText, 50, True, V_Object.List_View_Type.Show)
    '-----------------------------------------------
    Public Property Matn_Send As New V_Object("Matn_Send", "متن", V_Object.DataType.tText, 1000, True, V_Object.List_View_Type.Show)
    '-----------------------------------------------
    Public Property Date_Send As New V_Object("Date_Send", "تاریخ ارسال", V_Object.DataType.tPDate, 10, True, V_Object.List_View_Type.Show)
    '-----------------------------------------------
    Public Property Time_Send As New V_Object("Time_Send", "زمان ارسال", V_Object.DataType.tTime, , True, V_Object.List_View_Type.Create)
    '-----------------------------------------------
    Public Property Refrence As New V_Object("Refrence", "ارجاع کارتابل", V_Object.DataType.tFK, , , V_Object.List_View_Type.Create)
    '-----------------------------------------------
    Public Property Code_IPn As New V_Object("Code_IPn", "کد پیام شاسی", True, 502, V_Object.List_View_Type.Show, False, V_Object.DataType.tFK)
    '-----------------------------------------------
    Public Property SMS_Copy As New V_Object("SMS_Copy", "کد پیام کوتاه کپی", V_Object.DataType.tText, 50, , V_Object.List_View_Type.Create)
    '-----------------------------------------------
    Public Property Time_Delivery As New V_Object("Time_Delivery", "زمان تحویل به مخابرات", V_Object.DataType.tTime, , , V_Object.List_View_Type.Create)
    '-----------------------------------------------
    Public Property Code_User As New V_Object("Code_User", "کاربر", True, 200, V_Object.List_View_Type.Create, False, V_Object.DataType.tFK)

    '-----------------------------------------------
    Public Property Bgn As New V_Object("BGN", "زمان عبور دسته ای", V_Object.DataType.tNumber, , True, V_Object.List_View_Type.Create)
    '-----------------------------------------------
    Public Property Noe_CRM As New V_Object("Noe_CRM", "نوع ارتباط با CRM", V_Object.DataType.tNumber, , , V_Object.List_View_Type.Show)
#End Region

    Sub New()


        ' Table-level settings for the base class. Z_Name_Table is also what the SQL functions
        ' below embed.
        Me.Z_Type = Table_Type.SMS_Send
        Me.Z_Caption = "ارسال پیام کوتاه"
        Me.Z_Name_Table = "Tbl_SMS_Send"

        ' Must match the DB name given to ID_Send above, which is also its primary-key column.
        Me.Z_Name_PK = "ID_Send" 'ID
        Me.Z_Name_Caption = "Mobile"
        Me.Z_Name_Form = "Frm_SMS_Send"

        Me.IS_Identity = True

    End Sub

    ''' <summary>
    ''' Sets SMS_Copy on the row whose ID_Send matches the parameter.
    ''' </summary>
    Function SQL_SMS_Copy() As String
        Return "Update " & Z_Name_Table & " Set " & SMS_Copy.DB_Name_Param & " Where " & Me.ID_Send.DB_Name_Param

    End Function

    Function SQL_Delete_Tekrar() As String

        ' Numbers the rows inside each group sharing the same Mobile and Matn_Send, limited to the
        ' Bgn filter, then deletes every row numbered above 1. For example, three identical rows
        ' in one batch are numbered 1, 2 and 3, and rows 2 and 3 are removed. Deleting through a
        ' CTE over one table removes the rows from that base table.
        Return "With T2 As (Select ROW_NUMBER() Over (Partition By " & Me.Mobile.DB_Name & ", " & Me.Matn_Send.DB_Name & " Order By " & Me.Mobile.DB_Name & ") As Radif
                From " & Me.Z_Name_Table & "
                Where " & Me.Bgn.DB_Name_Param & ")
Delete From T2 Where Radif > 1"

    End Function

    ''' <summary>
    ''' Same shape as SQL_SMS_Copy, but sets Bgn.
    ''' </summary>
    Function SQL_BGN() As String
        ' Writes the Bgn value for a single ID_Send row. SQL_Delete_Tekrar filters on this same
        ' column.
        Return "Update " & Z_Name_Table & " Set " & Me.Bgn.DB_Name_Param & " Where " & Me.ID_Send.DB_Name_Param


    End Function


End Class
