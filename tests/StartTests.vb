Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices

Public Class StartTests
    <Fact>
    Public Sub TheStartShowsTheDefaultInstanceAsTheMainWindow()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   Dim app = dBigCalculator_VBNET.My.MyProject.Application
                   ' OnCreateMainForm and MainForm are protected members of
                   ' WindowsFormsApplicationBase, so reflection is needed to run the program's own
                   ' choice of main form.
                   GetType(WindowsFormsApplicationBase).GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
                   Dim main = GetType(WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app)
                   ' The main form must be the same default instance that Ui.Calc showed, not a
                   ' second window, and it stays visible in its sequential mode.
                   Assert.Same(dBigCalculator_VBNET.My.MyProject.Forms.dBigCalculator, main)
                   Assert.True(c.Visible)
                   Assert.Equal("逐次計算", c.lbMode.Text)
               End Sub)
    End Sub
End Class
