''' <summary>
''' Checks the calculator's size dialog, Adjuster, which opens from a menu item. Choose returns a
''' handler that sets the dialog's size box and then presses OK or Cancel. Each test passes the
''' handler to Ui.Expect before the menu click, so it is waiting when the dialog appears. OK must
''' store the scale, label it and lay the form out again, while Cancel must leave all three as they
''' were.
''' </summary>
Public Class AdjusterTests
    Private Shared Function Choose(size As Integer, ok As Boolean) As Action(Of Form)
        Return Sub(f)
                   Dim a = CType(f, Adjuster)
                   a.nudSize.Value = size
                   If ok Then a.btnOK.PerformClick() Else a.btnCancel.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub OkLaysTheCalculatorOutAtTheChosenSize()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   Dim width = c.Width, key = c.cmbNum1.Width
                   Ui.Expect(Choose(150, True))
                   c.サイズ変更ToolStripMenuItem.PerformClick()
                   Assert.Equal(150S, c.Scl)
                   Assert.Equal("150%", c.lbSize.Text)
                   ' At 150% the form and a key should be 1.5 times as wide as before, accepted
                   ' within the band of 1.45 to 1.55 times.
                   Assert.InRange(c.Width, width * 1.45, width * 1.55)
                   Assert.InRange(c.cmbNum1.Width, key * 1.45, key * 1.55)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheDialogShowsTheSizeAndCancelKeepsIt()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   Ui.Expect(Choose(120, True))
                   c.サイズ変更ToolStripMenuItem.PerformClick()
                   Dim width = c.Width, shownAt As Decimal
                   Ui.Expect(Sub(f)
                                 shownAt = CType(f, Adjuster).nudSize.Value
                                 Choose(200, False)(f)
                             End Sub)
                   c.サイズ変更ToolStripMenuItem.PerformClick()
                   Assert.Equal(120D, shownAt)
                   Assert.Equal(120S, c.Scl)
                   Assert.Equal(width, c.Width)
               End Sub)
    End Sub
End Class
