Imports System.Windows.Forms
Imports MBC_AN_Control
Imports Xunit
Imports App = MBC_AN_Control.My.MyProject

Public Class StartTests

    <Fact>
    Public Sub TwoDevicesAreListedAndTheChosenOneOpensTheMainWindow()
        ' Two devices, and the second, at index 1, is chosen.
        Dim main As frmMain = Start(devices:=2, index:=1)

        Assert.Equal({"MBCAN0001", "MBCAN0002"}, Run(Function() App.Forms.frmSelect.cmbDevice.Items.Cast(Of String).ToArray()))
        Assert.True(Run(Function() main.Visible AndAlso Not App.Forms.frmSelect.Visible))
        ' frmMain's title ends with the serial number of the chosen device.
        Assert.EndsWith("MBCAN0002", Run(Function() main.Text))
    End Sub

    <Fact>
    Public Sub NoDeviceSaysSoAndOpensNothing()
        ' With no device Start returns Nothing right after showing frmSelect.
        Start(devices:=0)

        AnswerMessage()
        Assert.False(Run(Function() App.Forms.frmSelect.cmdOpen.Enabled))
        ' No frmMain is ever opened.
        Assert.Empty(Run(Function() Application.OpenForms.OfType(Of frmMain).ToArray()))
    End Sub

End Class
