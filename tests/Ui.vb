Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports MBC_AN_Control
Imports App = MBC_AN_Control.My.MyProject

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one UI thread, as the program does, while a test waits on them
''' and answers the dialogs they open.
''' </summary>
Friend Module Ui

    Private ReadOnly Host As Control = StartHost()

    Private Function StartHost() As Control
        ' Each run's worker loops for as long as the process lives, and holds a pool thread.
        ThreadPool.SetMinThreads(100, 100)
        Dim ready As New ManualResetEvent(False)
        Dim c As Control = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    ' Mono's X11 driver opens the display once, when the first control is
                                    ' made. A signal that reaches the thread while it connects makes that
                                    ' fail now and then, and leaves Windows Forms unusable for the whole
                                    ' run, so the driver is started first, with a few tries.
                                    For attempt As Integer = 1 To 10
                                        Try
                                            GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetMethod("GetInstance").Invoke(Nothing, Nothing)
                                            Exit For
                                        Catch ex As TargetInvocationException When attempt < 10
                                            Thread.Sleep(100)
                                        End Try
                                    Next
                                    ' Under Mono an exception that the program's handler leaves uncaught stops this
                                    ' thread for good and holds the run at its end: it is written out instead, and
                                    ' the test fails on what it waits for.
                                    AddHandler Application.ThreadException, Sub(sender, e) Console.Error.WriteLine(e.Exception)
                                    c = New Control()
                                    c.CreateControl()
                                Finally
                                    ready.Set()
                                End Try
                                Application.Run()
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ready.WaitOne()
        ' At the end of the run xunit unloads the tests' domain, and that waited now and then on this
        ' thread's message loop for good. The loop is ended first: Mono's ExitThread disposes the
        ' forms and doesn't close them, so frmMain's Closing, which runs End, is not raised.
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub(sender, e)
                                                             c.BeginInvoke(New Action(AddressOf Application.ExitThread))
                                                             t.Join(5000)
                                                         End Sub
        Return c
    End Function

    ' A call that opens a modal dialog that no test answers doesn't come back: it fails after a minute.
    Function Run(Of T)(ByVal f As Func(Of T)) As T
        Dim result As IAsyncResult = Host.BeginInvoke(f)
        If Not result.AsyncWaitHandle.WaitOne(TimeSpan.FromMinutes(1)) Then
            Throw Timeout("the UI thread is held by a modal dialog that no test answers")
        End If
        Return CType(Host.EndInvoke(result), T)
    End Function

    ' The failure of a test that waited in vain. The modal dialogs are answered with Cancel, as a
    ' modal loop left running would hold the whole run at its end.
    Private Function Timeout(ByVal message As String) As TimeoutException
        Dim open As String = String.Join(", ", Application.OpenForms.Cast(Of Form).Select(Function(w) """" & w.Text & """"))
        Post(Sub() Array.ForEach(Application.OpenForms.Cast(Of Form).Where(Function(w) w.Modal).ToArray(), Sub(w) w.DialogResult = DialogResult.Cancel))
        Return New TimeoutException(message & "; open windows: " & open)
    End Function

    Sub Run(ByVal a As Action)
        Run(Function()
                a()
                Return True
            End Function)
    End Sub

    ' Starts a on the UI thread without waiting for it: for a click that opens a modal dialog.
    Sub Post(ByVal a As Action)
        Host.BeginInvoke(a)
    End Sub

    Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 30)
        Dim limit As Date = Date.Now.AddSeconds(seconds)
        Do Until Run(condition)
            If Date.Now > limit Then Throw Timeout("condition not met in " & seconds & " s")
            Thread.Sleep(20)
        Loop
    End Sub

    ' Waits for an open form that f picks, and returns it.
    Private Function Opened(ByVal f As Func(Of Form, Boolean)) As Form
        Dim found As Form = Nothing
        WaitFor(Function()
                    found = Application.OpenForms.Cast(Of Form).FirstOrDefault(f)
                    Return found IsNot Nothing
                End Function)
        Return found
    End Function

    ' Answers the message box that is open or about to open with OK, and returns its caption.
    Function AnswerMessage() As String
        Dim box As Form = Opened(Function(f) f.GetType().Name = "MessageBoxForm")
        Return Run(Function()
                       box.Close()
                       Return box.Text
                   End Function)
    End Function

    ' Answers the file dialog that offers fileName with path.
    Sub AnswerFileDialog(ByVal fileName As String, ByVal path As String)
        Dim nameBox As Control = Nothing
        Dim dialog As Form = Opened(Function(f)
                                        nameBox = Descendants(f).FirstOrDefault(Function(c) TypeOf c Is ComboBox AndAlso c.Text = fileName)
                                        Return nameBox IsNot Nothing
                                    End Function)
        Run(Sub()
                nameBox.Text = path
                CType(dialog.AcceptButton, Button).PerformClick()
            End Sub)
    End Sub

    Private Iterator Function Descendants(ByVal c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each d As Control In Descendants(child)
                Yield d
            Next
        Next
    End Function

    ' A private field of the program's form.
    Function Field(ByVal form As Object, ByVal name As String) As Object
        Return form.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
    End Function

    ''' <summary>
    ''' Starts the program as a user does: frmSelect lists the devices, the one at index is chosen
    ''' and opened, and frmMain runs with a faster Timer1 from its first tick on, once its first
    ''' readings have come. The previous run's forms are disposed first and, unless keepState,
    ''' the device starts from its defaults.
    ''' </summary>
    Function Start(Optional ByVal devices As Integer = 1, Optional ByVal index As Integer = 0, _
                   Optional ByVal keepState As Boolean = False, Optional ByVal scanReads As String = Nothing) As frmMain
        Environment.SetEnvironmentVariable("SIUSBXP_DEVICES", devices.ToString())
        Environment.SetEnvironmentVariable("SIUSBXP_SCAN_READS", scanReads)
        If Not keepState Then
            Environment.SetEnvironmentVariable("SIUSBXP_STATE", IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName()))
        End If
        Run(Sub()
                App.Forms.frmMain = Nothing
                App.Forms.frmSelect = Nothing
                frmMain.calib = 3
            End Sub)
        Post(Sub() App.Forms.frmSelect.Show())
        If devices = 0 Then Return Nothing
        WaitFor(Function() App.Forms.frmSelect.Visible)
        Dim main As frmMain = Run(Function()
                                      App.Forms.frmSelect.cmbDevice.SelectedIndex = index
                                      App.Forms.frmSelect.cmdOpen.PerformClick()
                                      Return App.Forms.frmMain
                                  End Function)
        ' The first tick, at the designed interval, comes after the worker's first read.
        WaitFor(Function() CByte(Field(main, "debut")) = 1)
        ' Mono's file dialogs open on the folder they remember, or on ~/Desktop once it is gone, and
        ' stop on a message when that is missing too: they open on the tests' folder instead.
        Run(Sub()
                main.Timer1.Interval = 50
                For Each dialog As FileDialog In {main.OpenFileDialog1, main.SaveFileDialog1, main.SaveFileDialog2}
                    dialog.InitialDirectory = AppDomain.CurrentDomain.BaseDirectory
                Next
            End Sub)
        WaitFor(Function() CShort(Field(main, "valBiasMod")) <> 0)
        Return main
    End Function

    ' Sets each setting that the device and the settings file keep to a value other than its default.
    Sub ChangeSettings(ByVal main As frmMain)
        Run(Sub()
                main.HG_pd1_INC.Value = 12.3D
                main.HG_PD2_INC.Value = 45.6D
                main.LG_PD2_INC.Value = 78.9D
                main.Gain_CR.Value = 33
                main.CNA_Val.Value = 1.25D
                main.CNA_val_bias.Value = -2.5D
                main.Sens_reg.Value = -7
                main.quad_m.Checked = True
                main.Ext_las.Checked = True
            End Sub)
    End Sub

    ' The numeric settings that ChangeSettings sets, as the widgets show them now.
    Function Settings(ByVal main As frmMain) As Decimal()
        Return Run(Function() {main.HG_pd1_INC.Value, main.HG_PD2_INC.Value, main.LG_PD2_INC.Value, main.Gain_CR.Value, _
                               Math.Round(main.CNA_Val.Value, 2), main.CNA_val_bias.Value, main.Sens_reg.Value})
    End Function

    Friend ReadOnly ChangedSettings As Decimal() = {12.3D, 45.6D, 78.9D, 33D, 1.25D, -2.5D, -7D}

    ' The frame that the device answers now.
    Function DeviceFrame() As Byte()
        Dim frame(25) As Byte
        Dim count As Integer
        SI_Read(hUSBDevice, frame(0), 26, count, IntPtr.Zero)
        Return frame
    End Function

End Module
