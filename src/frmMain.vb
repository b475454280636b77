Imports System.ComponentModel
Imports System.Windows.Forms
Imports System
Imports System.Threading

Public Class frmMain

    Public Shared calib As Integer = 3
#Region "Password "
    Private pdDifference As Double

#End Region


    'VARIABLES
    Private cmbDevice

    Dim start As Integer = 1

#Region "variables"
    Dim version As String
#End Region

#Region "variables"
    Dim trash As Integer
    Dim hgpd1h As Byte = 0
    Dim hgpd1l As Byte = 0
    Dim hgpd2h As Byte = 0
    Dim hgpd2l As Byte = 0
    Dim lgpd1h As Byte = 0
    Dim lgpd1l As Byte = 0
    Dim lgpd2h As Byte = 0
    Dim lgpd2l As Byte = 0
    Dim Quad As Byte = 0
    Dim PD_Mode As Byte = 0
    Dim sens As Byte = 0
    Dim gcr As Byte = 0
    Dim cnah As Byte = 0
    Dim cnal As Byte = 0
    Dim bvh As Byte = 0
    Dim bvl As Byte = 0
    Dim resetval As Byte
    Dim debut As Byte = 0
    Dim scanok As Integer = 2
    Dim HGPD1 As Short
    Dim LGPD1 As Short
    Dim LGPD2 As Short
    Dim HGPD2 As Short
    Dim vsatp As Byte
    Dim vsatm As Byte
    Dim valcnaPd As UInt32 = 65536
    Dim valcnabias As UInt32 = 65536
    Dim gainCR As Short
    Dim saveok As Integer = 0
    Dim setpoint As UInt16 = 0
    Dim polarity As UInt16 = 0
    Dim Sens_val As UInt16 = 0
    Dim UpdateGainPd As Integer = 0
    Dim Rec As Boolean = False
    Dim TimeSec As Integer
    Dim savefichier As Boolean = False
    Dim starttime As Integer
    Dim cheminfichier As String
    Dim time As Integer = 0
    Dim monStreamWriter As IO.StreamWriter
    Dim startMeas As Integer = 0
    Dim ScanTout As Integer = 0
    Dim ScanTicks As Integer = 0
#End Region

    Private _iOBuf As Integer
    Private _RegVamp1 As Integer
    Private Property RegVamp1() As Integer
        Get
            RegVamp1 = _RegVamp1
        End Get
        Set(ByVal value As Integer)
            _RegVamp1 = value
        End Set
    End Property
    Private Property IOBuf(ByVal p1 As Integer) As Integer
        Get
            Return _iOBuf
        End Get
        Set(ByVal value As Integer)
            _iOBuf = value
        End Set
    End Property

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.Text = "AN MBC Control" & frmSelect.serialnum
        GB_Feedback.Size = New System.Drawing.Size(436, 192)

        ToolTip_Main.SetToolTip(LG_PD2_INC, "Modulator Photodiode coarse gain, 0 to 100.")
        ToolTip_Main.SetToolTip(HG_PD2_INC, "Modulator Photodiode fine gain, 0 to 100.")
        ToolTip_Main.SetToolTip(CNA_val_bias, "Set Vbias value, -10 to 10 (Volt) .")
        ToolTip_Main.SetToolTip(LG_PD1_inc, "Laser Photodiode  coarse gain, 0 to 100.")
        ToolTip_Main.SetToolTip(HG_pd1_INC, "Laser Photodiode fine gain, 0 to 100.")
        ToolTip_Main.SetToolTip(CNA_Val, "Apply a DC voltage instead of PDL.")
        ToolTip_Main.SetToolTip(VPD1, "Show Modulator Photodiode second stage output voltage.")
        ToolTip_Main.SetToolTip(VPD2, "Show Laser Photodiode second stage output voltage.")
        ToolTip_Main.SetToolTip(Asservissement, "Loop closed, automatic control.")
        ToolTip_Main.SetToolTip(manuel, "Loop opened, set manually Vbias Mod.")
        ToolTip_Main.SetToolTip(Gain_CR, "Proportional Gain Control.")

        ReadWriteThread.RunWorkerAsync()
    End Sub
    Private _valVDECH As Boolean
    Private Property valVDECH() As Boolean
        Get
            Return _valVDECH
        End Get
        Set(ByVal value As Boolean)
            _valVDECH = value
        End Set
    End Property

    Dim valPd1 As Int16 = 0
    Dim valPd2 As Int16 = 0
    Dim valBiasMod As Int16 = 0

    Private _TickPending As Boolean
    Private Property TickPending() As Boolean
        Get
            Return _TickPending
        End Get
        Set(ByVal value As Boolean)
            _TickPending = value
        End Set
    End Property
    Private _ControlPending As Boolean = True
    Private Property ControlPending() As Boolean
        Get
            Return _ControlPending
        End Get
        Set(ByVal value As Boolean)
            _ControlPending = value
        End Set
    End Property
    Private _AttachedState As Boolean = True
    Private Property AttachedState() As Boolean
        Get
            Return _AttachedState
        End Get
        Set(ByVal value As Boolean)
            _AttachedState = value
        End Set
    End Property



    Private _Resetstate As Boolean
    Private Property Resetstate() As Boolean
        Get
            Return _Resetstate
        End Get
        Set(ByVal value As Boolean)
            _Resetstate = value
        End Set
    End Property

    Dim tosave As Object = 0
    ''' <summary>
    ''' UI tick: reflects the latest frame into the controls, handles scan completion, and drives
    ''' charting and logging.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Static j As Integer = 0
        Dim dpd As Double = 0

        saveok = 0
        If scanok = 0 Then
            TimeOutScan.Stop()
            wait.Hide()
            Me.Enabled = True
            Me.TopMost = True
            scanok = 2
        End If
        If UpdateGainPd = 1 Then

            ' Fine gain is stored inverted: register = 1023 - 10 × value. Example: register 523
            ' gives 50.0. Registers 0 to 22 would give more than 100, the control's maximum, so
            ' the value is clamped.
            dpd = (1023 - ((hgpd1h And 255) << 8 Or hgpd1l)) / 10
            If dpd > 100 Then
                dpd = 100
            End If
            HG_pd1_INC.Value = dpd
            HGPD1 = 1023 - (HG_pd1_INC.Value * 10)
            ' Coarse gain is stored direct: register = 10 × value. Example: 500 gives 50.0.
            ' Anything above 1000 is clamped to 100.
            dpd = ((lgpd1h And 255) << 8 Or lgpd1l) / 10
            If dpd > 100 Then
                dpd = 100
            End If
            LG_PD1_inc.Value = dpd
            LGPD1 = (LG_PD1_inc.Value * 10)
            dpd = (1023 - ((hgpd2h And 255) << 8 Or hgpd2l)) / 10
            If dpd > 100 Then
                dpd = 100
            End If
            HG_PD2_INC.Value = dpd
            HGPD2 = 1023 - (HG_PD2_INC.Value * 10)
            dpd = ((lgpd2h And 255) << 8 Or lgpd2l) / 10
            If dpd > 100 Then
                dpd = 100
            End If
            LG_PD2_INC.Value = dpd
            LGPD2 = LG_PD2_INC.Value * 10

            UpdateGainPd = 0
        End If

        If manuel.Checked Then
            Saturation.Enabled = False
            CNA_val_bias.Enabled = True
        ElseIf Asservissement.Checked Then
            Saturation.Enabled = True
            CNA_val_bias.Enabled = False
        End If
        Try
            ' 205 counts per volt. Full scale 1023 reads about 4.99 V.
            lbl_volt_pd1.Text = FormatNumber((valPd1 / 205), 2) & " V"
            Try
                ' Out-of-range values for the progress bar throw, and the exception is swallowed
                ' so the labels still update.
                Vol_pd1.Value = valPd1
            Catch

            End Try
            lbl_volt_pd2.Text = FormatNumber((valPd2 / 205), 2) & " V"
            Try
                Vol_pd2.Value = valPd2

            Catch

            End Try
            lbl_volt_bias_mod.Text = FormatNumber(((valBiasMod / 30) - 11.5), 1) & " V"
        Catch
        End Try

        ' Device settings are loaded into the widgets once, on the first tick. After that, the
        ' widgets are the source of what is sent.
        If debut = 0 Then
            Try
                HG_pd1_INC.Value = (1023 - ((hgpd1h And 255) << 8 Or hgpd1l)) / 10
                HGPD1 = 1023 - (HG_pd1_INC.Value * 10)
                LG_PD1_inc.Value = (((lgpd1h And 255) << 8 Or lgpd1l) / 10)
                LGPD1 = LG_PD1_inc.Value * 10

                HG_PD2_INC.Value = (1023 - ((hgpd2h And 255) << 8 Or hgpd2l)) / 10
                HGPD2 = 1023 - (HG_PD2_INC.Value * 10)
                LG_PD2_INC.Value = (((lgpd2h And 255) << 8 Or lgpd2l) / 10)
                LGPD2 = LG_PD2_INC.Value * 10

                ' The loop gain register uses 7 bits and is stored as 127 - value. Example: 77
                ' gives 50. Values above the control's maximum throw and are ignored here.
                Gain_CR.Value = (127 - (gcr And 127))
                gainCR = (127 - Gain_CR.Value)
                ' Sens is stored as 64 - value. Example: a register of 64 shows 0, and the control
                ' range is -60 to 60.
                Sens_reg.Value = (64 - (sens And 127))
                Sens_val = 64 - Sens_reg.Value

            Catch
            End Try
            Try
                ' A high byte of 255 counts as an unset DAC and shows 0. Otherwise value = (code -
                ' 32768) / 6553. Example: 45874 gives 2.0.
                If cnah <> 255 Then
                    CNA_Val.Value = ((((cnah And 255) << 8 Or cnal) - 32768) / 6553)
                Else
                    CNA_Val.Value = 0
                End If

                valcnaPd = (CNA_Val.Value * 6553) + 32768

            Catch

            End Try
            Try
                If bvh <> 255 Then
                    ' Bias value = (code - 32768) / 3276. Example: 0 V is 32768, and 10 V is
                    ' 65528.
                    CNA_val_bias.Value = ((((bvh And 255) << 8 Or bvl) - 32768) / 3276)
                Else
                    CNA_val_bias.Value = 0

                End If
                valcnabias = (CNA_val_bias.Value * 3276) + 32768
            Catch

            End Try
            If Quad = 1 Then
                quad_m.Checked = True
            Else
                quad_p.Checked = True
            End If
            If PD_Mode = 2 Then
                Virt_PD.Checked = True
            ElseIf PD_Mode = 1 Then
                Ext_las.Checked = True
            Else
                Standard.Checked = True
            End If

            debut = 1
        End If

        Try
            ' Text is refreshed only for controls without focus, so a value being typed is not
            ' overwritten.
            If HG_pd1_INC.Focused = False Then
                HG_pd1_INC.Text = HG_pd1_INC.Value
            End If
            If LG_PD1_inc.Focused = False Then
                LG_PD1_inc.Text = LG_PD1_inc.Value
            End If

            If HG_PD2_INC.Focused = False Then
                HG_PD2_INC.Text = HG_PD2_INC.Value
            End If

            If LG_PD2_INC.Focused = False Then
                LG_PD2_INC.Text = LG_PD2_INC.Value
            End If
            If Gain_CR.Focused = False Then
                Gain_CR.Text = Gain_CR.Value
            End If
            If Sens_reg.Focused = False Then
                Sens_reg.Text = Sens_reg.Value
            End If
            If CNA_val_bias.Focused = False Then
                CNA_val_bias.Text = CNA_val_bias.Value
            End If
            If CNA_Val.Focused = False Then
                CNA_Val.Text = CNA_Val.Value
            End If
        Catch
        End Try
        ' Signal is red if either photodiode is under 0.1 V, about 21 counts. Feedback is green
        ' only in automatic mode with the two voltages within 0.25 V of each other.
        pdDifference = Math.Abs((valPd1 / 205) - (valPd2 / 205))
        If ((valPd1 / 205) < 0.1) Or ((valPd2 / 205) < 0.1) Then
            Led_Signal.BackColor = System.Drawing.Color.Red
            Led_FB.BackColor = System.Drawing.Color.Red
        Else
            Led_Signal.BackColor = System.Drawing.Color.Green
            If (Asservissement.Checked) And (pdDifference < (0.25)) Then
                Led_FB.BackColor = System.Drawing.Color.Green
            Else
                Led_FB.BackColor = System.Drawing.Color.Red
            End If
        End If
        ' With auto reset on, the saturation indicators always stay dark, whatever flags the
        ' device reports.
        If Reset_Auto.Checked Then

            vsat_pos.BackColor = System.Drawing.Color.DarkRed

            vsat_neg.BackColor = System.Drawing.Color.DarkRed

        Else
            If (vsatm = 1) Then
                vsat_neg.BackColor = System.Drawing.Color.Red
            Else
                vsat_neg.BackColor = System.Drawing.Color.DarkRed

            End If
            If (vsatp = 1) Then
                vsat_pos.BackColor = System.Drawing.Color.Red

            Else

                vsat_pos.BackColor = System.Drawing.Color.DarkRed
            End If
        End If
        FWVToolStripMenuItem.Text = "FW v." & version
        ' Only calib = 1 shows the calibration layout. Any other value, including the initial 3,
        ' shows the monitoring layout.
        If calib = 1 Then
            Info_panel.Visible = False
            GB_PD1.Visible = True
            GB_PD2.Visible = True
            GB_DAC.Visible = True
            GB_SAVE.Visible = True
            LG_text.Visible = True
            Gain_CR.Visible = True
            Sens_reg.Visible = True
            Label1.Visible = True
            GB_Feedback.Location = New Point(130, 256)
            GB_Feedback.Size = New Size(318, 192)
        Else
            Info_panel.Visible = True
            GB_PD1.Visible = False
            GB_PD2.Visible = False
            GB_DAC.Visible = False
            GB_SAVE.Visible = False
            LG_text.Visible = False
            Gain_CR.Visible = False
            Sens_reg.Visible = False
            Label1.Visible = False
            GB_Feedback.Location = New Point(12, 256)
            GB_Feedback.Size = New Size(436, 192)
        End If
        If calib = 1 Then

            CalibrationToolStripMenuItem1.Text = "Monitoring"
        End If
        ' TimeSec is 0 when Total Time is 0, and then there is no automatic stop.
        If TimeSec <> 0 Then
            If time > TimeSec Then
                stopR.PerformClick()
            End If
        End If
        ' j counts Timer1 ticks. A point is taken every TimeVal ticks, and time advances by
        ' TimeVal. Example: TimeVal 5 gives points at 0, 5 and 10.
        If startMeas = 1 Then
            j = j + 1

            If j >= TimeVal.Value Then

                Chart1.Series(0).Points.AddXY(time, ((valBiasMod / 30) - 11.5))

                If PDM_box.Checked Then

                    ' Values are rounded to 2 decimals before plotting, matching the log file.
                    dpd = FormatNumber((valPd2 / 205), 2)
                    Chart1.Series(1).Points.AddXY(time, dpd)
                End If

                If PDL_Box.Checked Then

                    dpd = FormatNumber((valPd1 / 205), 2)
                    Chart1.Series(2).Points.AddXY(time, dpd)
                End If

                If Rec = True Then

                    ' The log is reopened in append mode for each sample, so the file is closed
                    ' between samples.
                    Using monStreamWriter As New IO.StreamWriter(cheminfichier, True)

                        monStreamWriter.WriteLine(time & vbTab _
                                          & FormatNumber(((valBiasMod / 30) - 11.5), 2) & vbTab _
                                           & FormatNumber((valPd2 / 205), 2) & vbTab _
                                           & FormatNumber((valPd1 / 205), 2))

                    End Using

                End If

                time = TimeVal.Value + time
                j = 0

            End If

        End If
        ' Releases the background loop for one frame exchange.
        TickPending = True

    End Sub

    Private Sub HG_pd1_INC_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HG_pd1_INC.ValueChanged

        Try
            HGPD1 = 1023 - (HG_pd1_INC.Value * 10)

        Catch

        End Try
    End Sub

    Private Sub HG_PD2_INC_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HG_PD2_INC.ValueChanged
        Try
            HGPD2 = 1023 - (HG_PD2_INC.Value * 10)
        Catch

        End Try
    End Sub

    Private Sub LG_PD1_inc_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LG_PD1_inc.ValueChanged
        Try
            LGPD1 = (LG_PD1_inc.Value * 10)
        Catch

        End Try
    End Sub

    Private Sub LG_PD2_INC_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LG_PD2_INC.ValueChanged
        Try
            LGPD2 = (LG_PD2_INC.Value * 10)
        Catch
        End Try
    End Sub

    Private Sub Gain_CR_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gain_CR.ValueChanged
        Try
            gainCR = 127 - Gain_CR.Value
        Catch

        End Try
    End Sub

    Private Sub CNA_val_bias_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CNA_val_bias.ValueChanged
        Try
            valcnabias = CNA_val_bias.Value * 3276 + 32768
        Catch
        End Try
    End Sub

    Private Sub CNA_Val_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CNA_Val.ValueChanged
        Try
            valcnaPd = CNA_Val.Value * 6553 + 32768
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Background loop that trades one 26-byte frame with the device for each Timer1 tick.
    ''' IO_arry(26) holds 27 bytes, but only indices 0 to 25 are sent and read. Frame bytes: 0
    ''' reset, 1 to 8 gain registers high then low, 9 loop gain, 10 and 11 set point DAC, 12
    ''' polarity and mode nibbles, 13 sens, 14 and 15 bias DAC, 16 to 19 and 24 to 25 ADC readings,
    ''' 20 auto/manual, 21 save, 22 scan done, 23 flag bits.
    ''' </summary>
    Private Sub ReadWriteThread_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ReadWriteThread.DoWork

        Dim bytestowrite As Integer
        Dim bytesread As Integer
        Dim bytestoread1 As Integer
        Dim IO_arry(26) As Byte
        Static TentativeCmd As Integer = 0

        bytestowrite = 26
        bytestoread1 = bytestowrite
        bytesread = 0

        ' The first read, done before any write, brings in the settings held in the device.
        ' Timer1_Tick copies them into the widgets while debut is 0.
        Status = SI_Read(hUSBDevice, IO_arry(0), bytestoread1, bytesread, 0)

        ' A short read or failed status clears AttachedState, so the loop below stops exchanging
        ' frames. The program keeps running.
        If (bytesread <> bytestoread1) Or (Status <> SI_SUCCESS) Then
            AttachedState = False
            MsgBox("Error writing to USB. Read " & Str(bytesread) _
            & " of " _
            & Str(bytestoread1) _
            & " bytes. " & "Application is aborting. Reset hardware and try again.")
        End If

        Try
            hgpd1h = IO_arry(1)
            hgpd1l = IO_arry(2)
            lgpd1h = IO_arry(3)
            lgpd1l = IO_arry(4)
            hgpd2h = IO_arry(5)
            hgpd2l = IO_arry(6)
            lgpd2h = IO_arry(7)
            lgpd2l = IO_arry(8)
            gcr = IO_arry(9)
            cnah = IO_arry(10)
            cnal = IO_arry(11)
            Quad = (IO_arry(12) And &HF0) >> 4
            PD_Mode = (IO_arry(12) And &HF)
            sens = IO_arry(13)
            bvh = IO_arry(14)
            bvl = IO_arry(15)
            If (IO_arry(23) And 1) = 1 Then
                ' The form's controls are set and read on the UI thread only.
                Me.Invoke(New Action(Sub() Reset_Auto.Checked = True))
            End If
        Catch

        End Try
        ' Runs only when Timer1_Tick has set TickPending, so there is one exchange per tick. The 2
        ' ms sleep sets the polling rate.
        While (True)

            If (AttachedState And TickPending) Then

                ' The save flag goes out while tosave is at least 1. Each reply with byte 21 = 4
                ' lowers tosave by one.
                If tosave >= 1 Then
                    IO_arry(21) = 1
                End If
                If resetval = 1 Then
                    IO_arry(0) = 1

                    resetval = 0
                Else
                    IO_arry(0) = 0

                End If
                ' 16-bit registers go out high byte first, in the same order they are decoded on
                ' read.
                IO_arry(1) = (HGPD1 And &HFF00) >> 8
                IO_arry(2) = HGPD1 And &HFF
                IO_arry(3) = (LGPD1 And &HFF00) >> 8
                IO_arry(4) = LGPD1 And &HFF
                IO_arry(5) = (HGPD2 And &HFF00) >> 8
                IO_arry(6) = HGPD2 And &HFF
                IO_arry(7) = (LGPD2 And &HFF00) >> 8
                IO_arry(8) = LGPD2 And &HFF
                IO_arry(9) = gainCR
                IO_arry(10) = (valcnaPd And &HFF00) >> 8
                IO_arry(11) = (valcnaPd And &HFF)
                ' Polarity goes in the high nibble and mode in the low nibble, the reverse of the
                ' decoding at the initial read. Example: Quad - with Ext. Laser gives &H11.
                IO_arry(12) = ((polarity << 4) Or setpoint)
                IO_arry(13) = Sens_val
                IO_arry(14) = (valcnabias) >> 8
                IO_arry(15) = (valcnabias) And &HFF
                Me.Invoke(New Action(Sub()
                    If Asservissement.Checked Then

                        IO_arry(20) = 1
                        manuel.Checked = False
                    Else
                        IO_arry(20) = 0

                        manuel.Checked = True

                    End If
                    ' Bit 0 is auto reset and bit 1 is the scan request. Bits 6 and 7 come back as the
                    ' saturation flags.
                    If Reset_Auto.Checked Then
                        IO_arry(23) = IO_arry(23) Or &H1
                    Else
                        IO_arry(23) = IO_arry(23) And &HFE
                    End If
                End Sub))
                If scanok = 1 Then
                    IO_arry(23) = IO_arry(23) Or 2
                Else
                    IO_arry(23) = IO_arry(23) And 253
                End If
                bytesread = 0

                ' Once a scan is requested, later rounds only read, so the scan request is not
                ' sent again. The write resumes when a scan result arrives or the scan timeout is
                ' reached.
                If TentativeCmd = 0 Then


                    Status = SI_Write(hUSBDevice, IO_arry(0), bytestowrite, bytesread, 0)
                    ' A failed write ends the whole process at once, background loop included.
                    If (bytesread <> bytestowrite) Or (Status <> SI_SUCCESS) Then


                        AttachedState = False
                        MsgBox(" Error writing to USB. Check USB connection, reset hardware and try again.")
                        End
                    End If

                    bytesread = 0
                End If
                If scanok = 1 Then
                    TentativeCmd = 1
                End If
                Status = SI_Read(hUSBDevice, IO_arry(0), bytestoread1, bytesread, 0)

                If (bytesread <> bytestoread1) Or (Status <> SI_SUCCESS) Then

                    AttachedState = False
                    MsgBox("Error writing to USB. Read " & Str(bytesread) _
                    & " of " _
                    & Str(bytestoread1) _
                    & " bytes. " & "Application is aborting. Reset hardware and try again.")
                    ' What a failed read left in the buffer is not decoded.
                    Continue While
                End If

                ' Byte 22 = 1 marks a finished scan that carries new gain registers. scanok = 0
                ' lets Timer1_Tick close the wait dialog, and UpdateGainPd makes it reload the
                ' gain widgets.
                If IO_arry(22) = 1 Then
                    hgpd1h = IO_arry(1)
                    hgpd1l = IO_arry(2)
                    lgpd1h = IO_arry(3)
                    lgpd1l = IO_arry(4)
                    hgpd2h = IO_arry(5)
                    hgpd2l = IO_arry(6)
                    lgpd2h = IO_arry(7)
                    lgpd2l = IO_arry(8)
                    scanok = 0
                    UpdateGainPd = 1
                    TentativeCmd = 0

                Else
                    ' ScanTout is set by TimeOutScan after 120 of its ticks. It ends the wait even
                    ' when no scan result comes.
                    If ScanTout = 1 Then
                        scanok = 0
                        ScanTout = 0
                        TentativeCmd = 0
                    End If


                End If

                ' Readings are 10 bits wide. The low 2 bits of byte 16 are bits 8 and 9, and byte
                ' 24 is bits 0 to 7. Example: 16 = &H02 and 24 = &H34 give 564, which displays as
                ' 564/205 = 2.75 V.
                valPd1 = (IO_arry(16) And &H3) << 8 Or IO_arry(24)
                valPd2 = (IO_arry(17) And &H3) << 8 Or IO_arry(25)
                ' The bias reading uses bytes 18 and 19 the same way. The display is
                ' valBiasMod/30 - 11.5, so 345 shows 0.0 V and 0 shows -11.5 V.
                valBiasMod = (IO_arry(18) And &H3) << 8 Or IO_arry(19)
                vsatp = (IO_arry(23) And &H80) >> 7
                vsatm = (IO_arry(23) And &H40) >> 6
                Resetstate = IO_arry(0)
                If IO_arry(21) = 4 Then

                    tosave = tosave - 1
                    If saveok = 0 Then
                        saveok = 1
                    End If
                End If
                TickPending = False

            End If
            System.Threading.Thread.Sleep(2)

        End While

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' To exit, make sure the device is closed. You must always
        ' call the SI_Close() function before exiting the program.
        '
        Status = SI_Close(hUSBDevice)

        End
    End Sub
    ''' <summary>
    ''' End stops the process, including the background loop, after the device is closed.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' To exit, make sure the device is closed. You must always
        ' call the SI_Close() function before exiting the program.
        '
        Status = SI_Close(hUSBDevice)

        End
    End Sub

    ''' <summary>
    ''' Asks the device to store its parameters. The worker keeps the save flag set until six
    ''' replies acknowledge it.
    ''' </summary>
    Private Sub save_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles Savebt.Click
        TickPending = True
        tosave = 6
        MsgBox("Save parameters MBC-AN OK", , "INFO")

    End Sub

    ''' <summary>
    ''' The reset request is sent in byte 0 of the next frame and then cleared.
    ''' </summary>
    Private Sub Reset_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reset_bt.Click
        resetval = 1
        vsat_neg.BackColor = System.Drawing.Color.DarkRed
        vsat_pos.BackColor = System.Drawing.Color.DarkRed
    End Sub

    ''' <summary>
    ''' The form stays disabled until the worker reports the scan done or timed out, and Timer1_Tick
    ''' then re-enables it.
    ''' </summary>
    Private Sub Scan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Scan.Click
        scanok = 1
        ScanTicks = 0
        TimeOutScan.Start()
        Me.Enabled = False

        wait.Show()
    End Sub
    Private Sub AboutUsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutUsToolStripMenuItem.Click
        Aproposde.Show()
    End Sub

    ''' <summary>
    ''' The line order here must match the order read back in LoadToolStripMenuItem_Click.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        Dim cheminfichier As String
        SaveFileDialog2.FileName = "conf_MBC_AN.ini"
        If SaveFileDialog2.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If
        cheminfichier = SaveFileDialog2.FileName

        ' Ouverture du fichier et écriture


        Dim monStreamWriter As New IO.StreamWriter(cheminfichier)

        monStreamWriter.WriteLine(HG_pd1_INC.Value)
        monStreamWriter.WriteLine(LG_PD1_inc.Value)
        monStreamWriter.WriteLine(HG_PD2_INC.Value)
        monStreamWriter.WriteLine(LG_PD2_INC.Value)
        monStreamWriter.WriteLine(Gain_CR.Value)
        monStreamWriter.WriteLine(CNA_Val.Value)
        monStreamWriter.WriteLine(CNA_val_bias.Value)
        monStreamWriter.WriteLine(Sens_reg.Value)
        If quad_m.Checked Then
            monStreamWriter.WriteLine("NEG")
        Else
            monStreamWriter.WriteLine("POS")

        End If
        If Standard.Checked Then
            monStreamWriter.WriteLine("STD")
        ElseIf Ext_las.Checked Then
            monStreamWriter.WriteLine("EXT")
        Else
            monStreamWriter.WriteLine("VPD")
        End If

        monStreamWriter.Close()

    End Sub

    ''' <summary>
    ''' Reads lines in the order written by SaveToolStripMenuItem_Click. Any polarity other than NEG
    ''' loads as Quad +, and any mode other than STD or EXT loads as Virtual PD. A non-numeric or
    ''' out-of-range line stops the load with a message, and the lines before it stay loaded.
    ''' </summary>
    Private Sub LoadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadToolStripMenuItem.Click
        Dim value As String

        OpenFileDialog1.FileName = "conf_MBC_AN.ini"

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Me.UseWaitCursor = True

            Dim FILE_NAME As String = OpenFileDialog1.FileName
            ' Grab the parameters in the saved file
            Dim objReader As New IO.StreamReader(FILE_NAME)
            Try
                HG_pd1_INC.Value = objReader.ReadLine
                LG_PD1_inc.Value = objReader.ReadLine
                HG_PD2_INC.Value = objReader.ReadLine
                LG_PD2_INC.Value = objReader.ReadLine
                Gain_CR.Value = objReader.ReadLine
                CNA_Val.Value = objReader.ReadLine
                CNA_val_bias.Value = objReader.ReadLine
                Sens_reg.Value = objReader.ReadLine

                value = objReader.ReadLine
                If value = "NEG" Then
                    quad_m.Checked = True
                Else
                    quad_p.Checked = True
                End If

                value = objReader.ReadLine
                If value = "STD" Then
                    Standard.Checked = True
                ElseIf value = "EXT" Then
                    Ext_las.Checked = True
                Else
                    Virt_PD.Checked = True
                End If
            Catch ex As Exception
                ' Under Mono an exception that leaves a handler stops the window for good; .NET
                ' shows it and goes on.
                MsgBox(ex.Message)
            Finally
                objReader.Close()

                Me.UseWaitCursor = False
            End Try
        End If

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Replaces a typed point with a comma as the decimal separator.
    ''' </summary>
    Private Sub press(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LG_PD1_inc.KeyPress, LG_PD2_INC.KeyPress, HG_pd1_INC.KeyPress, HG_PD2_INC.KeyPress, CNA_Val.KeyPress, CNA_val_bias.KeyPress
        ' Mono's NumericUpDown has already marked the point as rejected: the comma must be let through.
        If e.KeyChar = "." Then e.KeyChar = "," : e.Handled = False
    End Sub

    ''' <summary>
    ''' The menu text doubles as the mode state. Leaving calibration sets calib to 0.
    ''' </summary>
    Private Sub CalibrationToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalibrationToolStripMenuItem1.Click
        If CalibrationToolStripMenuItem1.Text = "Calibration" Then
            mdp.Show()
        Else
            calib = 0
            CalibrationToolStripMenuItem1.Text = "Calibration"
        End If
    End Sub

    ''' <summary>
    ''' Mode codes 0, 1 and 2 match the low nibble decoded into PD_Mode.
    ''' </summary>
    Private Sub Standard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Standard.CheckedChanged
        If Standard.Checked Then
            setpoint = 0
        End If
    End Sub

    Private Sub Ext_las_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ext_las.CheckedChanged
        If Ext_las.Checked Then
            setpoint = 1
        End If
    End Sub

    Private Sub Virt_PD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Virt_PD.CheckedChanged
        If Virt_PD.Checked Then
            setpoint = 2
        End If
    End Sub

    ''' <summary>
    ''' Only quad_p is handled, but it fires whenever either radio button changes, because the two
    ''' are a pair. Polarity therefore follows quad_m.
    ''' </summary>
    Private Sub quad_p_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles quad_p.CheckedChanged
        If quad_m.Checked Then
            polarity = 1
        Else
            polarity = 0

        End If
    End Sub

    ''' <summary>
    ''' Stored as 64 - value. Example: -10 is sent as 74.
    ''' </summary>
    Private Sub Sens_reg_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sens_reg.ValueChanged
        Try
            Sens_val = 64 - Sens_reg.Value
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Starts charting only. Recording needs Records afterwards, and the step time is reset to 1.
    ''' </summary>
    Private Sub start_bt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles start_bt.Click
        Records.Enabled = True
        stopR.Enabled = True
        time = 0
        TimeVal.Value = 1

        Chart1.Series(0).Points.Clear()
        Chart1.Series(1).Points.Clear()
        Chart1.Series(2).Points.Clear()
        startMeas = 1

    End Sub

    ''' <summary>
    ''' savefichier is set only by FileOk, so cancelling the dialog leaves recording off. Only the
    ''' header is written here, and samples are appended by Timer1_Tick.
    ''' </summary>
    Private Sub Records_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Records.Click

        SaveFileDialog1.FileName = "Record_DC_Bias.txt"
        SaveFileDialog1.ShowDialog()

        If savefichier = True Then
            start_bt.Enabled = False
            stopR.Enabled = True
            cheminfichier = SaveFileDialog1.FileName

            ' Ouverture du fichier et écriture
            monStreamWriter = New IO.StreamWriter(cheminfichier)

            ' Ecriture de l'entête
            monStreamWriter.WriteLine("time in sec and DC BIAS in V " & DateTime.Now)
            monStreamWriter.WriteLine("Time(s)" & vbTab & "DC Bias (V)" & vbTab & "VPDM(V)" & vbTab & "VPDL(V)")
            monStreamWriter.Close()

            savefichier = False

            'graph clear
            Chart1.Series(0).Points.Clear()
            Chart1.Series(1).Points.Clear()
            Chart1.Series(2).Points.Clear()

            recordtxt.Visible = True

            time = 0
            starttime = 0
            ' Hours to seconds. Example: 2 h gives 7200.
            TimeSec = TotalTime.Value * 3600
            PDM_box.Enabled = False
            PDL_Box.Enabled = False
            TimeVal.Enabled = False
            TotalTime.Enabled = False
            Rec = True

        End If

    End Sub

    ''' <summary>
    ''' Stops charting and recording, and turns the controls back on.
    ''' </summary>
    Private Sub stopR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stopR.Click

        If Rec Then
            Rec = False
            monStreamWriter.Close()
        End If
        startMeas = 0
        PDM_box.Enabled = True
        PDL_Box.Enabled = True
        TimeVal.Enabled = True
        TotalTime.Enabled = True
        start_bt.Enabled = True
        stopR.Enabled = False

        Records.Enabled = False
        recordtxt.Visible = False

    End Sub

    Private Sub SaveFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        savefichier = True
    End Sub

    ''' <summary>
    ''' Counts ticks of TimeOutScan, which runs from Scan_Click until Timer1_Tick sees the scan
    ''' over. At the 120th tick of a scan, it signals the worker to give up waiting for a scan result.
    ''' </summary>
    Private Sub TimeOutScan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeOutScan.Tick
        ScanTicks = ScanTicks + 1
        If ScanTicks = 120 Then

            ScanTout = 1
        End If
    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

End Class
