''' <summary>
''' Shows one saved note as read-only labels in a form that can be opened at a given screen
''' position. The constructor stores the position and the record key before InitializeComponent.
''' Load moves the form only when the left value is positive, then fills the labels through L_Data
''' when the key is positive. cmdParaf runs MDL_Paraf for this note and, on success, refreshes the
''' main form's note view and reloads the labels. cmdListParaf opens the event whose key L_Data
''' stored in its Tag.
''' </summary>
Public Class frm_E_Note

    Public Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

    Dim TableCode As Long

    Sub New(ByVal xTop As Integer, ByVal xLeft As Integer, Optional ByVal TableCode As Long = Nothing)
        Me.xLeft = xLeft
        Me.xTop = xTop
        Me.TableCode = TableCode
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Comparing with Nothing means comparing with 0, so a left value of 0 or less keeps the
        ' designer's default position.
        If xLeft > Nothing Then
            Me.Top = xTop
            Me.Left = xLeft
        End If
        If TableCode > 0 Then Call L_Data()
    End Sub

    Dim xLeft, xTop As Integer
    Sub L_Data()
        Dim C As New Cls_Notes
        ' When the select returns False, every label keeps its designer text and both buttons stay
        ' hidden.
        If MDL_MVC.E_Data_Select(Me, C, TableCode, Nothing, False, Nothing) = False Then Exit Sub

        With C
            lblUser.Text = Get_Name_User(Me, .Code_User_Notes.Value)
            ' When it was written (Date_Update), then the date and time it is for.
            lblDate.Text = E_Date.Mdl_Date_Load(.Date_Update.Value)
            lblTime.Text = Format(.Date_Update.Value, "HH:mm")
            lblDate2.Text = .Date_C_Notes.Value
            lblTime2.Text = Format(.Time_C_Notes.Value, "HH:mm")
            ' One is added to each stored value before display, so a stored 0 appears as 1.
            lblFori.Text = .Fori_C_Notes.Value + 1
            lblSecur.Text = .Security_C_Notes.Value + 1

            lblMatn.Text = .Matn_C_Notes.Value

            ' Both buttons stay hidden unless BGS is above 1, and the list button also needs a key
            ' greater than 0.
            If .BGS.Value > 1 Then
                cmdParaf.Visible = True

                Dim P As Long
                Dim xP As New Cls_Paraf
                P = xP.Find_From_Notes(Me, TableCode)

                If P > 0 Then
                    ' The key is kept in Tag so that cmdListParaf_Click can read it back with Val.
                    cmdListParaf.Tag = P
                    cmdListParaf.Visible = True
                End If
            End If

        End With
    End Sub

    Private Sub cmdParaf_Click(sender As Object, e As EventArgs) Handles cmdParaf.Click
        If Mdls_Event.MDL_Paraf(Me, Event_Class.Event_Type.ET_Note, TableCode) Then
            MdiMainForm_Events.Main_RENMENO_Note(False)
            ' Reloading checks BGS again, so cmdListParaf can appear once a key is found.
            Call L_Data()
        End If
    End Sub

    Private Sub cmdListParaf_Click(sender As Object, e As EventArgs) Handles cmdListParaf.Click
        ' The new form opens 50 higher and 50 further right than the position passed to the
        ' constructor, not the form's current position.
        MdiMainForm_Events.Main_Event_Click(Me, Event_Class.Event_Type.ET_Paraf, CLng(Val(cmdListParaf.Tag)), xTop - 50, xLeft + 50, True, TableCode, 0, 0)
    End Sub

End Class
