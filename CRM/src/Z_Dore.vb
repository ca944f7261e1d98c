Imports CRM.Z_MVC
Imports MdlsPoblic

Public Class Z_Dore

    ''' <summary>
    ''' Stays False while Z_Load fills the list and picks the default item, so those programmatic
    ''' selections raise no Z_Changed.
    ''' </summary>
    Dim x_Changed As Boolean
    Private xCls_Object As New Cls_F_Faktor

    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event Z_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Function Check_Validate() As Boolean
        Return cmbUser.Check_Validate(Nothing)
    End Function
    Private Sub txtCode_Z_Keylost(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbUser.Z_Keylost
        RaiseEvent Z_KeyLost(Me, e)
    End Sub
    Public Sub Z_Load()
        x_Changed = False
        ' The query returns the Code_F_Dore column twice, so each combo item's value and displayed
        ' text are both the code.
        E_Data.FillComboBox(ParentForm, cmbUser, "Select Code_F_Dore,Code_F_Dore from F_Dore", False)

        ' Defaults to the last loaded item; an empty list leaves the combo disabled.
        If cmbUser.Items.Count > 0 Then
            cmbUser.SelectedIndex = cmbUser.Items.Count - 1
        Else
            cmbUser.Enabled = False
        End If
        x_Changed = True
    End Sub
    Public Sub L_Data(ByVal Value As Long)
        cmbUser.Text = Value
    End Sub

    Public Function Code_F_Dore() As Long
        ' Val reads only the leading digits of the text, so blank or non-numeric text returns 0.
        Return Val(cmbUser.Text)
    End Function
    Public Property Value() As Long
        Get
            Return Val(cmbUser.Text)
        End Get
        Set(ByVal lVal As Long)
            cmbUser.Text = lVal
        End Set
    End Property

    Private Sub cmbUser_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUser.SelectedIndexChanged
        ' Before Z_Load finishes, selection changes are swallowed.
        If x_Changed = True Then
            RaiseEvent Z_Changed(sender, e)
        End If
    End Sub
End Class
