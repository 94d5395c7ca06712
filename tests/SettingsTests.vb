''' <summary>
''' The settings that the exit handler keeps in ReadMe.txt beside the program, and that Load reads
''' back. The program's folder is the test host's, so each test puts the shipped ReadMe.txt there
''' and takes it away again.
''' </summary>
Public Class SettingsTests
    Implements IDisposable

    ''' <summary>
    ''' Application.StartupPath is the test host's folder, which is where the program reads and
    ''' writes ReadMe.txt.
    ''' </summary>
    Private ReadOnly ReadMe As String = IO.Path.Combine(Application.StartupPath, "ReadMe.txt")
    ''' <summary>
    ''' xUnit builds a new instance for each test, so the shipped copy is read from the test
    ''' assembly's folder before every test.
    ''' </summary>
    Private ReadOnly Shipped As Byte() = IO.File.ReadAllBytes(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ReadMe.txt"))

    Public Sub New()
        ' Each test starts from the shipped bytes, so a file rewritten by an earlier exit does not
        ' carry over.
        IO.File.WriteAllBytes(ReadMe, Shipped)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Removing the file after each test leaves the host's folder as it was before.
        IO.File.Delete(ReadMe)
    End Sub

    Private Function MarkerLine() As String
        ' Single throws unless exactly one line holds the marker, so a lost or repeated marker
        ' fails the test.
        Return IO.File.ReadAllLines(ReadMe).Single(Function(l) l.Contains("[dBigCalculator_ControlString]"))
    End Function

    <Fact>
    Public Sub TheExitHandlerSavesTheSettingsAndTheNextStartAppliesThem()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   c.青ToolStripMenuItem.PerformClick()
                   c.有効８桁ToolStripMenuItem.PerformClick()
                   c.DegreeToolStripMenuItem.PerformClick()
                   c.キーボード専用ToolStripMenuItem.PerformClick()
                   ' The size dialog is modal, and Ui's timer applies this queued answer when the
                   ' dialog appears. That is why Expect must come before the click that opens it.
                   Ui.Expect(Sub(f)
                                 CType(f, Adjuster).nudSize.Value = 150
                                 CType(f, Adjuster).btnOK.PerformClick()
                             End Sub)
                   c.サイズ変更ToolStripMenuItem.PerformClick()
                   c.数式計算ToolStripMenuItem.PerformClick()
                   c.終了ToolStripMenuItem.PerformClick()
                   Assert.True(c.IsDisposed)
               End Sub)
        ' The same values Load restores below, colour 3, 8 digits and size 150, are stored after
        ' the bracketed stamp on the marker line.
        Assert.Equal("[dBigCalculator_ControlString](20261215)ConsentedJ38D150", MarkerLine())
        Dim saved = IO.File.ReadAllBytes(ReadMe)
        ' A fresh default instance runs Load again, which reads the file that the exit just wrote.
        c = Ui.Calc()
        Ui.Run(Sub()
                   Assert.Equal(Drawing.Color.Navy, c.BackColor)
                   Assert.Equal("3", c.BCColor)
                   Assert.Equal(8S, c.Ksize1)
                   Assert.Equal("Degree", c.lbAngle.Text)
                   Assert.Equal(150S, c.Scl)
                   Assert.Equal("150%", c.lbSize.Text)
                   Assert.EndsWith(" (Keyboard Type)", c.Text)
                   Assert.False(c.cmbNum1.Visible)
                   Assert.Equal("数式計算", c.lbMode.Text)
                   c.終了ToolStripMenuItem.PerformClick()
               End Sub)
        ' Exiting without changes rewrites identical bytes, so saving and loading the settings
        ' round-trip exactly.
        Assert.Equal(saved, IO.File.ReadAllBytes(ReadMe))
    End Sub

    <Fact>
    Public Sub AStartAndExitWithNoChangeLeaveTheFileAsItWas()
        Dim c = Ui.Calc()
        Ui.Run(Sub() c.終了ToolStripMenuItem.PerformClick())
        ' An unchanged exit leaves the shipped file byte for byte and shows no message.
        Assert.Equal(Shipped, IO.File.ReadAllBytes(ReadMe))
        Assert.Empty(Ui.Shown)
    End Sub

    <Fact>
    Public Sub WithoutTheMarkerTheDefaultsStayAndExitReportsTheDamage()
        ' With no marker line, Load keeps every default.
        IO.File.WriteAllText(ReadMe, "no settings here" & vbLf)
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   Assert.Equal("0", c.BCColor)
                   Assert.Equal(10S, c.Ksize1)
                   Assert.Equal("Radian", c.lbAngle.Text)
                   Assert.Equal(100S, c.Scl)
                   Assert.Equal("逐次計算", c.lbMode.Text)
                   c.終了ToolStripMenuItem.PerformClick()
                   ' The exit reports the damaged file in one box and still closes the window.
                   Assert.Equal({"ReadMeファイルが破損しているため設定の変更を保存できませんでした。"}, Ui.Shown)
                   Assert.True(c.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheVersionShowsTheDateOnTheMarkerLine()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   ' The bracketed stamp in the version text is taken from the marker line of the
                   ' shipped file.
                   c.バージョン情報ToolStripMenuItem.PerformClick()
                   Assert.Equal({"表示の大きな電卓_VB.NET : V0.01" & vbLf & vbLf & "(20261215) ご利用開始" & vbLf & vbLf & "Copyright 2015 Example Works"}, Ui.Shown)
               End Sub)
    End Sub
End Class
