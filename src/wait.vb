Public Class wait

    ' Shown by frmMain.Scan_Click while the device scans, hidden by Timer1_Tick when the scan is over.

End Class
