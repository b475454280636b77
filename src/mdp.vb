Public Class mdp

    ' Password of the calibration mode.
    Private Const CalibrationPassword As String = "mbcan"

    ''' <summary>
    ''' The right password sets frmMain.calib to 1, and Timer1_Tick then shows the calibration
    ''' layout. A wrong or empty one leaves the mode as it is.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If txtPassword.Text = CalibrationPassword Then
            frmMain.calib = 1
            Me.Close()
        Else
            txtPassword.Clear()
            MsgBox("Wrong password.", , "Calibration")
        End If
    End Sub

End Class
