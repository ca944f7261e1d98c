' Shows one contact's cardex: the contact's details, three charts and several grids of related
' records. The constructor stores the contact code. Load draws the charts through L_Data and puts
' up a wait message. Timer1's tick then calls RENMENO, which reads the contact before filling the
' grids, and removes that message. A code of zero or less disposes the form at both points, and
' Pop_UP moves a chart into a maximized dialog and back into its panel.
Imports RALVELIN.EMVC
Imports RALVELIN.Data
Imports System.Data
Imports RALVELIN.Public
Imports System.Data.SqlClient
Imports DevExpress.XtraCharts

Public Class frm_C_Contacts_Cardex
    ''' <summary>
    ''' Contact code passed to the constructor; every query and the grid double-click rely on it,
    ''' and a value of 0 or less closes the form.
    ''' </summary>
    Dim TableCode As Long
    ''' <summary>
    ''' Shared contact object: it gives the caption in the constructor, is filled by Load_Contacts
    ''' and supplies the mobile and the MSH_Moaref rows in RENMENO.
    ''' </summary>
    Dim xCls_Object As New Cls_Contacts
    Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' With the default code of 0 the form disposes itself on load; IS_Moaref only changes the back
    ''' colour.
    ''' </summary>
    Public Sub New(Optional ByVal TableCode As Long = 0, Optional ByVal IS_Moaref As Boolean = False)
        Me.TableCode = TableCode
        InitializeComponent()
        Me.Text = xCls_Object.Z_Caption
        If IS_Moaref Then Me.BackColor = Color.SteelBlue
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If TableCode > 0 Then
            L_Data()
        Else
            Me.Dispose()
        End If
        ' The wait message is shown after the charts are drawn and is removed in Timer1_Tick once
        ' the grids are filled.
        E_Public.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling the timer first makes the grid loading run on one tick only.
        Timer1.Enabled = False
        If TableCode > 0 Then
            RENMENO()
        Else
            Me.Dispose()
        End If
        E_Public.Mdl_Wait_Remove(Me)
    End Sub
    Sub L_Data()
        Dim xTable As New DataTable
        Dim Pn As New Databank.RALVELIN_ParametrCollection
        ' The same parameter collection is passed to all three chart procedures.
        Pn.Add("@Code_Contacts", SqlDbType.Int, TableCode, False, 0)
        Try


            ' Each procedure gets a new table, so each chart is bound to its own result rather
            ' than to a shared one.
            xTable = New DataTable
            ' A chart is redrawn only when Open_Data returns True; otherwise it keeps whatever it
            ' showed before.
            If E_Data.Open_Data(Me, xTable, "PR_Chart_Bar @Code_Contacts", Pn.Params, True) Then
                Me.Bar_Charting(Chart_Bar, DevExpress.XtraCharts.ViewType.Bar, xTable)
            End If
            xTable = New DataTable
            If E_Data.Open_Data(Me, xTable, "PR_Chart_1 @Code_Contacts", Pn.Params, True) Then
                Me.Bar_Charting(Chart_Kala, DevExpress.XtraCharts.ViewType.Pie, xTable)
            End If
            xTable = New DataTable
            If E_Data.Open_Data(Me, xTable, "PR_Chart_2 @Code_Contacts", Pn.Params, True) Then
                Me.Bar_Charting(Chart_Visitor, DevExpress.XtraCharts.ViewType.Doughnut3D, xTable)
            End If
        Catch ex As Exception
            ' An exception here skips any charts not yet drawn.
            E_Error.Error_Box(ex, Me, True, "L_Data_" & Me.Text)
        End Try
    End Sub
    Private Sub RENMENO()
        Dim xTable As New DataTable
        Dim Pn As New Databank.RALVELIN_ParametrCollection
        Pn.Add("@Code_Contacts", SqlDbType.Int, TableCode, False, 0)

        Try
            ' The contact is read first, as its mobile picks its SMS rows. A mobile of 8 characters
            ' or fewer is sent as the fixed value "XXXX", which matches none.
            Load_Contacts()
            ' From here Pn carries both @Code_Contacts and @Mobile, and every later call in this
            ' method receives that same collection.
            If Len(xCls_Object.Mobile.Value_NotNull) > 8 Then
                Pn.Add("@Mobile", SqlDbType.VarChar, xCls_Object.Mobile.Value, False, 0)
            Else
                Pn.Add("@Mobile", SqlDbType.VarChar, "XXXX", False, 0)
            End If
            Dim xMod_Tamas As New Cls_Tamas
            ' Cls_Tamas receives the contact code directly as well as inside Pn.
            xTable = xMod_Tamas.RENMENO_Tamas(Me, TableCode, Pn)
            MSH_Tamas.Initialize_DB(xTable, False, "", "", "")

            Dim xMod_SMS As New Cls_SMS_Send
            xTable = xMod_SMS.RENMENO_Tamas(Me, Pn)
            MSH_SMS.Initialize_DB(xTable, False, "", "", "")

#If NAMES_HIDDEN Then
            ' The tags grid is filled only when NAMES_HIDDEN is defined at compile time.
            Dim xMod_Tag As New Cls_Tags
            xTable = xMod_Tag.RENMENO_Tamas(Me, Pn)
            MSH_Tags.Initialize_DB(xTable, False, "", "", "")
#End If

            xTable = New DataTable
            If E_Data.Open_Data(Me, xTable, " PR_Cardex_Hesab @Code_Contacts", Pn.Params, True) Then
                MSH_Hesab.Initialize_DB(xTable, False, "", "", "")
                MSH_Hesab.Format_Auto()
                ' The named column is formatted as a number with a summed total, shown in maroon.
                MSH_Hesab.Format_Number("بستانکار", "Titr", Janus.Windows.GridEX.AggregateFunction.Sum, System.Drawing.Color.Maroon)
            End If

            xTable = New DataTable
            If E_Data.Open_Data(Me, xTable, " PR_Cardex_Kala @Code_Contacts", Pn.Params, True) Then
                MSH_Kala.Initialize_DB(xTable, False, "", "", "")
                MSH_Kala.Format_Auto()
                MSH_Kala.Format_Number("تعداد فاکتور", "Titr", Janus.Windows.GridEX.AggregateFunction.Sum, System.Drawing.Color.Maroon)
                MSH_Kala.Format_Number("جمع خرید", "Titr", Janus.Windows.GridEX.AggregateFunction.Sum, System.Drawing.Color.DarkGreen)
            End If

            xTable = New DataTable
            If E_Data.Open_Data(Me, xTable, " PR_Cardex_Khadamat @Code_Contacts", Pn.Params, True) Then
                MSH_Khadamat.Initialize_DB(xTable, False, "", "", "")
                MSH_Khadamat.Format_Auto()
                MSH_Khadamat.Format_Number("تعداد فاکتور", "Titr", Janus.Windows.GridEX.AggregateFunction.Sum, System.Drawing.Color.Maroon)
                MSH_Khadamat.Format_Number("جمع مبلغ", "Titr", Janus.Windows.GridEX.AggregateFunction.Sum, System.Drawing.Color.DarkGreen)
            End If
            ' The contact object, already filled by Load_Contacts, returns the rows for
            ' MSH_Moaref; double-clicking one of them opens that contact.
            xTable = xCls_Object.RENMENO_Tamas(Me, Pn)
            MSH_Moaref.Initialize_DB(xTable, False, "", "", "")
            MSH_Moaref.Format_Auto()
        Catch ex As Exception
            ' An exception skips every grid after the failing step.
            E_Error.Error_Box(ex, Me, True, "RENMENO_" & Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Shows a procedure's rows as one series of the given view: C2 (the second column) is the
    ''' argument and C1 (the first) the value.
    ''' </summary>
    Private Sub Bar_Charting(ByVal Chart As ChartControl, ByVal View As ViewType, ByVal xTable As DataTable)
        ' The series takes the chart's name. Clearing before adding leaves exactly one series
        ' after each call, e.g. rows (5, "A") and (3, "B") give points A=5 and B=3. A table with
        ' fewer than two columns throws, and L_Data's Catch handles it.
        Dim xSeries As New Series(Chart.Name, View)
        xSeries.DataSource = xTable
        xSeries.ArgumentDataMember = xTable.Columns(1).ColumnName
        xSeries.ValueDataMembers.Add(xTable.Columns(0).ColumnName)
        Chart.Series.Clear()
        Chart.Series.Add(xSeries)
    End Sub
    Private Sub Load_Contacts()
        ' If the select fails, the labels keep their old text, but RENMENO still goes on to use
        ' the mobile.
        If Not MDL_MVC.E_Data_Select(Me, xCls_Object, TableCode, Nothing, False, Nothing) Then Exit Sub
        lbl_Code.Text = TableCode
        lbl_Name.Text = xCls_Object.Name_Contacts.Value_NotNull & " " & xCls_Object.Fame_Contacts.Value_NotNull
        lbl_Date.Text = xCls_Object.Date_Tavalod.Value_NotNull
        lbl_Groh.Text = xCls_Object.Code_G_Groh.Value_NotNull
        ' These coded fields are shown through E_Get_Child; the group, campaign and referrer
        ' labels show the stored values as they are.
        lbl_Madrak.Text = MDL_MVC.E_Get_Child(Me, xCls_Object.Code_SL_Madrak.Value)
        lbl_Jop.Text = MDL_MVC.E_Get_Child(Me, xCls_Object.Code_SL_Jop.Value)
        lbl_Tel.Text = xCls_Object.Tel1.Value_NotNull
        lbl_Moile.Text = xCls_Object.Mobile.Value_NotNull
        lbl_Grade.Text = MDL_MVC.E_Get_Child(Me, xCls_Object.Code_SL_Grade.Value)
        lbl_Matn.Text = xCls_Object.Matn_Contacts.Value_NotNull
        lbl_Camp.Text = xCls_Object.Code_Campaign.Value_NotNull
        lbl_Moaref.Text = xCls_Object.Code_Contacts_Moaref.Value_NotNull

        Z_Star1.Stars = xCls_Object.Stars.Value_NotNull
        Z_Price_Etebar.Value = xCls_Object.Price_Etebar.Value_NotNull
        Z_Price_Bedehi.Value = xCls_Object.Price_Bedehi.Value_NotNull
        Z_Price_Kol.Value = xCls_Object.Price_Kol.Value_NotNull
    End Sub


    Private Sub Chart_Visitor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Chart_Kala_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Chart_Bar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Set while a chart dialog is open, so a second call returns at once instead of opening
    ''' another.
    ''' </summary>
    Dim xPop As Boolean = False
    Private Sub Pop_UP(ByVal PNL_Object As Object, ByVal Chart_Object As Object)
        If xPop Then Exit Sub
        xPop = True

        Dim xFrm As New RALVELIN.Tools.Form
        Dim Nw_BTN As New Button
        xFrm.Controls.Add(Chart_Object)
        xFrm.Controls.Add(Nw_BTN)

        ' As CancelButton, the button lets Escape close the dialog; a double-click on it closes
        ' the dialog through xBTN_Click.
        xFrm.CancelButton = Nw_BTN
        AddHandler Nw_BTN.DoubleClick, AddressOf xBTN_Click

        xFrm.WindowState = FormWindowState.Maximized
        ' ShowDialog blocks until the dialog closes, so the chart is returned to the panel only
        ' afterwards.
        xFrm.ShowDialog(Me)

        PNL_Object.Controls.Add(Chart_Object)

        RemoveHandler Nw_BTN.Click, AddressOf xBTN_Click
        xFrm = Nothing
        xPop = False
    End Sub
    Private Sub xBTN_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Late-bound call on the sender; it closes whichever form hosts the button.
        sender.FindForm.Close()
    End Sub

    Private Sub MSH_Moaref_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSH_Moaref.DoubleClick
        Dim xTC As Long = MSH_Moaref.CurrentValue(0)
        If MSH_Moaref.RowCount < 1 Then Exit Sub

        ' Only a positive code from the first column opens a contact profile.
        If xTC > 0 Then
            Contact_Profile(Me, xTC, True)
        End If
    End Sub
End Class
