' Compares the local clock with the database server's clock and, if the user agrees, sets the
' local date and time to the server's.
Option Explicit On


Module MdlsDate

    Public MeDate As String

    Public Function MDL_Date_Sync() As Boolean
        Dim MyDate As Date = E_Data.Find_Data(frm_ST_Load, "Select getdate()")
        Dim MyMinutes As Integer = Math.Abs(DateDiff(DateInterval.Minute, MyDate, Now))

        ' Drift is measured in either direction. Local 10:03 against server 10:00 gives 3, so the
        ' user is asked; a drift of exactly 2 minutes is not.
        If MyMinutes > 2 Then
            If E_Error.MDL_MsgBox("تاريخ سيستم شما با سرور " & MyMinutes & " دقيقه اختلاف دارد - هماهنگ شود؟", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Yes_No, , RALVELIN.Error.RALVELIN_Error.Noe_Button.Button1) = MsgBoxResult.Yes Then
                ' The date is set before the time, and MeDate is then rebuilt from the adjusted
                ' Now.
                Today = MyDate
                TimeString = MyDate
                MeDate = E_Date.Mdl_Date_Load(Now)

                E_Error.MDL_MsgBox("تاريخ سيستم شما با سرور هماهنگ شد")
            Else
                Return True
            End If
        End If
        Return True
    End Function

End Module
