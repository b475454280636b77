Imports System.IO
Imports System.Reflection
Imports MBC_AN_Control
Imports Xunit
Imports App = MBC_AN_Control.My.MyProject

Public Class MenuTests

    <Fact>
    Public Sub AboutShowsTheAssemblysVersionCompanyAndCopyrightOpensTheLinkAndOkClosesIt()
        Dim main As frmMain = Start()
        Dim program As Assembly = GetType(frmMain).Assembly

        Run(Sub() main.AboutUsToolStripMenuItem.PerformClick())
        Dim about As Aproposde = Run(Function() App.Forms.Aproposde)

        Assert.True(Run(Function() about.Visible))
        Assert.Equal("MBC-AN Interface", Run(Function() about.LabelProd.Text))
        Assert.Equal("1.6.0.0", Run(Function() about.LabelVer.Text))
        Assert.Equal(program.GetCustomAttribute(Of AssemblyCompanyAttribute)().Company, Run(Function() about.LabelSoc.Text))
        Assert.Equal(program.GetCustomAttribute(Of AssemblyCopyrightAttribute)().Copyright, Run(Function() about.LabelCR.Text))

        ' A click on the link: xdg-open hands the address to the browser that BROWSER names.
        Dim opened As String = IO.Path.GetTempFileName()
        Dim browser As String = IO.Path.GetTempFileName()
        ' The script writes its first argument, the address to open, into the file named by
        ' opened.
        File.WriteAllText(browser, "echo ""$1"" > " & opened)
        Environment.SetEnvironmentVariable("BROWSER", "sh " & browser)
        ' A real mouse click at 20, 6 inside the link, so that the link's click handling runs.
        Process.Start("xdotool", "mousemove --window " & Run(Function() about.LinkSite.Handle).ToString() & " 20 6 click 1").WaitForExit(10000)
        ' Trim drops the newline that echo adds.
        WaitFor(Function() File.ReadAllText(opened).Trim() = "http://www.pridatra.com/")
        Run(Sub() about.OKButton.PerformClick())
        ' OK disposes the about box, not only hides it.
        Assert.True(Run(Function() about.IsDisposed))
    End Sub

    <Fact>
    Public Sub FileLoadReadsBackWhatFileSaveWrote()
        Dim main As frmMain = Start()
        Dim path As String = IO.Path.GetTempFileName()
        ' Deleted so that File.Exists below only turns true once the program has saved.
        File.Delete(path)
        ChangeSettings(main)

        Post(Sub() main.SaveToolStripMenuItem.PerformClick())
        AnswerFileDialog("conf_MBC_AN.ini", path)
        WaitFor(Function() File.Exists(path))
        Assert.Equal(10, File.ReadAllLines(path).Length)

        ' Every setting moves away from the saved values, so the load can be seen to bring them
        ' back.
        Run(Sub()
                main.HG_pd1_INC.Value = 1
                main.HG_PD2_INC.Value = 1
                main.LG_PD2_INC.Value = 1
                main.Gain_CR.Value = 1
                main.CNA_Val.Value = 0
                main.CNA_val_bias.Value = 0
                main.Sens_reg.Value = 0
                main.quad_p.Checked = True
                main.Standard.Checked = True
            End Sub)
        Post(Sub() main.LoadToolStripMenuItem.PerformClick())
        AnswerFileDialog("conf_MBC_AN.ini", path)
        ' quad_m checked again is the sign that the load has run.
        WaitFor(Function() main.quad_m.Checked)

        Assert.Equal(ChangedSettings, Settings(main))
        Assert.True(Run(Function() main.Ext_las.Checked))

        ' Other words in the last two lines load Quad + and Virtual PD.
        Dim lines As String() = File.ReadAllLines(path)
        ' Indexes 8 and 9 are the ninth and tenth lines.
        lines(8) = "other"
        lines(9) = "other"
        File.WriteAllLines(path, lines)
        Post(Sub() main.LoadToolStripMenuItem.PerformClick())
        AnswerFileDialog("conf_MBC_AN.ini", path)
        WaitFor(Function() main.quad_p.Checked)
        Assert.True(Run(Function() main.Virt_PD.Checked))

        ' A line that is not a number stops the load with a message; the window goes on.
        lines(1) = "abc"
        File.WriteAllLines(path, lines)
        ' HG_pd1_INC is set to 1 so the check below shows what the failed load still read.
        Run(Sub() main.HG_pd1_INC.Value = 1)
        Post(Sub() main.LoadToolStripMenuItem.PerformClick())
        AnswerFileDialog("conf_MBC_AN.ini", path)
        AnswerMessage()
        ' The wait cursor going off marks the end of the load.
        WaitFor(Function() Not main.UseWaitCursor)
        ' The first line is read before the bad second one stops the load, so HG_pd1_INC is back
        ' at 12.3.
        Assert.Equal(12.3D, Run(Function() main.HG_pd1_INC.Value))
    End Sub

    <Fact>
    Public Sub TheRightPasswordShowsTheCalibrationLayoutAndAWrongOneDoesNot()
        Dim main As frmMain = Start()

        Run(Sub()
                main.CalibrationToolStripMenuItem1.PerformClick()
                App.Forms.mdp.txtPassword.Text = "wrong"
            End Sub)
        ' A wrong password opens a modal message box, so the click is posted and the box answered.
        Post(Sub() App.Forms.mdp.cmdOK.PerformClick())
        AnswerMessage()
        ' Leaves time for a few ticks, in which a wrongly set mode would show the calibration
        ' layout.
        Threading.Thread.Sleep(200)
        Assert.False(Run(Function() main.GB_PD1.Visible))
        Assert.True(Run(Function() main.Info_panel.Visible))

        Run(Sub()
                App.Forms.mdp.txtPassword.Text = "mbcan"
                ' The right password closes mdp without a message, so Run can wait on the click.
                App.Forms.mdp.cmdOK.PerformClick()
            End Sub)
        WaitFor(Function() main.CalibrationToolStripMenuItem1.Text = "Monitoring")
        Assert.True(Run(Function() main.GB_PD1.Visible AndAlso main.GB_SAVE.Visible AndAlso main.Gain_CR.Visible AndAlso Not main.Info_panel.Visible))

        ' Leaving calibration asks for no password.
        Run(Sub() main.CalibrationToolStripMenuItem1.PerformClick())
        WaitFor(Function() main.Info_panel.Visible)
        Assert.Equal("Calibration", Run(Function() main.CalibrationToolStripMenuItem1.Text))
        Assert.False(Run(Function() main.GB_PD1.Visible))
    End Sub

End Class
