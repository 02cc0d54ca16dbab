Public Class FrmQuery
    'Empties every criterion on the tabs and the Special Group box.
    Public Sub ResetCriteria()
        For Each tab As TabPage In tabCriteria.TabPages
            For Each cbo In tab.Controls.OfType(Of ComboBox)()
                cbo.SelectedIndex = -1
                cbo.Text = String.Empty
            Next cbo
        Next tab
        txtcSpecialGroup.Text = String.Empty
    End Sub

    Private Sub BtnPerformQuery_Click() _
        Handles btnPerformQuery.Click
        Me.Visible = False
        FrmPerformQuery.Show()
    End Sub
End Class
