Imports System.IO
Imports MBC_AN_Control
Imports Xunit

Public Class ChartTests

    <Fact>
    Public Sub StartChartsTheCheckedSeriesEachTimeValTicksAndStopEndsIt()
        Dim main As frmMain = Start()
        Run(Sub()
                main.PDM_box.Checked = True
                main.PDL_Box.Checked = False
                main.start_bt.PerformClick()
                ' TimeVal is set after Start, and the test expects every point, including the
                ' first, to be 2 s apart on X.
                main.TimeVal.Value = 2
            End Sub)
        ' Three points give at least two steps for the time check below.
        WaitFor(Function() main.Chart1.Series(0).Points.Count >= 3)
        Run(Sub() main.stopR.PerformClick())
        Dim counts As Integer() = Run(Function() main.Chart1.Series.Select(Function(s) s.Points.Count).ToArray())
        Dim times As Double() = Run(Function() main.Chart1.Series(0).Points.Select(Function(p) p.X).ToArray())

        Assert.Equal(counts(0), counts(1))
        ' With PDL_Box unchecked, the test expects the third series to stay empty while the first
        ' two grow together.
        Assert.Equal(0, counts(2))
        Assert.Equal(Enumerable.Range(0, times.Length).Select(Function(i) 2.0 * i), times)
        ' Both sides are two-decimal strings, so the comparison follows the same culture and
        ' rounding as FormatNumber.
        Assert.Equal(FormatNumber(2.5, 2), Run(Function() main.Chart1.Series(1).Points(0).Y).ToString("N2"))
        ' At the 50 ms interval that Start sets, 300 ms is about six ticks: enough for a point to
        ' appear if Stop had not ended charting.
        Threading.Thread.Sleep(300)
        Assert.Equal(counts(0), Run(Function() main.Chart1.Series(0).Points.Count))
    End Sub

    <Fact>
    Public Sub RecordsLogsEachPointAndStopsOnceTotalTimeHasPassed()
        Dim main As frmMain = Start()
        Dim path As String = IO.Path.GetTempFileName()
        ' The file is deleted so that the path only holds what the program writes.
        File.Delete(path)
        Run(Sub()
                main.PDL_Box.Checked = True
                main.start_bt.PerformClick()
                ' 0.01 hour: 36 ticks.
                main.TotalTime.Value = 0.01D
            End Sub)
        ' Post, not Run: Records opens a modal save dialog, and Run would wait on it.
        Post(Sub() main.Records.PerformClick())
        AnswerFileDialog("Record_DC_Bias.txt", path)
        WaitFor(Function() main.recordtxt.Visible)
        ' A disabled Stop button marks the recording's end once TotalTime has passed.
        WaitFor(Function() Not main.stopR.Enabled)

        Dim lines As String() = File.ReadAllLines(path)
        Assert.StartsWith("time in sec and DC BIAS in V", lines(0))
        Assert.Equal("Time(s)" & vbTab & "DC Bias (V)" & vbTab & "VPDM(V)" & vbTab & "VPDL(V)", lines(1))
        Dim points As Integer = Run(Function() main.Chart1.Series(0).Points.Count)
        ' One line for each charted point, after the two header lines.
        Assert.Equal(points, lines.Length - 2)
        Assert.Equal({"0", FormatNumber(0, 2), FormatNumber(2.5, 2), FormatNumber(2.5, 2)}, lines(2).Split(CChar(vbTab)))
        ' The last time is 0.01 h × 3600 = 36 s.
        Assert.Equal("36", lines.Last().Split(CChar(vbTab))(0))
        Assert.False(Run(Function() main.recordtxt.Visible OrElse main.Records.Enabled))
    End Sub

End Class
