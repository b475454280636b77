Public Class frmSelect

    ' Serial number of the opened device, shown in frmMain's title.
    Public serialnum As String

    ''' <summary>
    ''' Lists the serial number of each attached device, the first one chosen.
    ''' </summary>
    Private Sub frmSelect_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim NumDevices As Integer
        Dim DeviceString(255) As Byte

        Status = SI_GetNumDevices(NumDevices)
        If (Status <> SI_SUCCESS) Or (NumDevices = 0) Then
            cmdOpen.Enabled = False
            MsgBox("No MBC-AN device attached. Check USB connection and start again.")
            Exit Sub
        End If
        For i As Integer = 0 To NumDevices - 1
            Array.Clear(DeviceString, 0, DeviceString.Length)
            Status = SI_GetProductString(i, DeviceString(0), SI_RETURN_SERIAL_NUMBER)
            cmbDevice.Items.Add(System.Text.Encoding.ASCII.GetString(DeviceString).TrimEnd(Chr(0)))
        Next
        cmbDevice.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Opens the chosen device and hands over to frmMain. This form stays the main form, hidden,
    ''' and frmMain's Closing closes the device and ends the program.
    ''' </summary>
    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        Status = SI_Open(cmbDevice.SelectedIndex, hUSBDevice)
        If Status <> SI_SUCCESS Then
            MsgBox("Error opening USB device " & cmbDevice.Text & ". Reset hardware and try again.")
            Exit Sub
        End If
        serialnum = cmbDevice.Text
        Me.Hide()
        frmMain.Show()
    End Sub

End Class
