''' <summary>
''' The size dialog of the サイズ変更 menu. Scl on the main window is a percentage of the designed
''' size; OK lays the calculator out again at the chosen one, and Cancel changes nothing.
''' </summary>
Public Class Adjuster

    Private Sub Adjuster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        nudSize.Value = dBigCalculator.Scl

        BackColor = dBigCalculator.BackColor
        ' The main window's Tag must hold a Color.
        lbSize.ForeColor = dBigCalculator.Tag
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With dBigCalculator
            .Scl = nudSize.Value
            .lbSize.Text = CStr(.Scl) + "%"
            .ChangeBCSize()
        End With
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub
End Class
