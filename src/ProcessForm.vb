Option Explicit On

Public Class ProcessForm
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every activation, but fills the list only once per opening, newest history rows
    ''' first.
    ''' </summary>
    Private Sub ProcessForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim i As Short, j As Short
        Dim itemx(99) As ListViewItem
        '表示
        If lvProcess.Items.Count > 0 Then
            ' The rows are already shown, so re-activating the form does not add duplicates;
            ' FormClosing empties the list so the next opening reloads current data.
            Exit Sub
        End If
        lvProcess.BeginUpdate()
        j = 0
        Dim dBC1 As dBigCalculator = dBigCalculator
        'i=[計算の履歴]の数
        For i = dBC1.NlbP - 1 To 0 Step -1
            itemx(j) = New ListViewItem
            itemx(j).Text = dBC1.lbP(i, 0)
            itemx(j).SubItems.Add(dBC1.lbP(i, 1))
            itemx(j).SubItems.Add(dBC1.lbP(i, 2))
            itemx(j).SubItems.Add(dBC1.lbP(i, 3))
            lvProcess.Items.Add(itemx(j))
            j += 1
        Next
        '100個になった場合
        If dBC1.lbP(99, 3) <> "" Then
            For i = 99 To dBC1.NlbP + 1 Step -1
                itemx(j) = New ListViewItem
                itemx(j).Text = dBC1.lbP(i, 0)
                itemx(j).SubItems.Add(dBC1.lbP(i, 1))
                itemx(j).SubItems.Add(dBC1.lbP(i, 2))
                itemx(j).SubItems.Add(dBC1.lbP(i, 3))
                lvProcess.Items.Add(itemx(j))
                j += 1
            Next
        End If
        dBC1 = Nothing
        lvProcess.EndUpdate()
        Call Process_Color()
    End Sub

    Private Sub Process_Color()
        BackColor = dBigCalculator.BackColor
        ' The main window's Tag must hold a Color.
        lbMaker.ForeColor = dBigCalculator.Tag
        ' Dark red background gets light pink label text; any other background gets purple.
        If BackColor = Color.FromArgb(192, 0, 0) Then
            lbProcess.ForeColor = Color.FromArgb(255, 192, 192)
        Else
            lbProcess.ForeColor = Color.FromArgb(192, 0, 192)
        End If
    End Sub

    Private Sub ProcessForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Emptying the list here lets the next Activated rebuild it.
        lvProcess.Items.Clear()
    End Sub
End Class
