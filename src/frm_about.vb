''' <summary>
''' Closes the about window when its OK button is clicked.
''' </summary>
Public Class frm_about

    Private Sub cmd_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_ok.Click
        Me.Close()
    End Sub

End Class
