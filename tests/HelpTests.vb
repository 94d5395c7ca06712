''' <summary>
''' Checks that opening help without its .chm file beside the program shows one message naming that
''' full path and leaves the window open.
''' </summary>
Public Class HelpTests
    <Fact>
    Public Sub HelpEndsInItsOwnMessageWhenTheHelpFileCannotBeOpened()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   c.ヘルプの表示ToolStripMenuItem.PerformClick()
                   Assert.Equal({"ヘルプファイル(" & Application.StartupPath & "\dBigCalculatorHelp_VBNET.chm)が見つかりません。"}, Ui.Shown)
                   Assert.True(c.Visible)
               End Sub)
    End Sub
End Class
