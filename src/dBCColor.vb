''' <summary>
''' Lets the user pick the calculator's colour scheme from a group of radio buttons. Each button's
''' click handler passes the button to ColorSet. ColorSet stores the caption in
''' dBigCalculator.BCColor, hands the button's back and fore colours to
''' dBigCalculator.BigBigCal_Color, and previews them on lbdBCColor. On activation the form
''' reselects the button whose BackColor matches dBigCalculator's, so the current choice shows as
''' checked. btnReturn closes the form.
''' </summary>
Public Class dBCColor
    Public Sub rbColorW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbColorW.Click
        ColorSet(rbColorW)
    End Sub

    Public Sub rbColorR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbColorR.Click
        ColorSet(rbColorR)
    End Sub


    Public Sub rbColorD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbColorD.Click
        ColorSet(rbColorD)
    End Sub


    Public Sub rbColorN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbColorN.Click
        ColorSet(rbColorN)
    End Sub


    Public Sub rbColorI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbColorI.Click
        ColorSet(rbColorI)
    End Sub


    Public Sub rbColorJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbColorJ.Click
        ColorSet(rbColorJ)
    End Sub

    Public Sub rbColorP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbColorP.Click
        ColorSet(rbColorP)
    End Sub

    Public Sub rbColorG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbColorG.Click
        ColorSet(rbColorG)
    End Sub

    Public Sub rbColorY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbColorY.Click
        ColorSet(rbColorY)
    End Sub

    Public Sub rbColorZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbColorZ.Click
        ColorSet(rbColorZ)
    End Sub


    ''' <summary>
    ''' The parameter is late-bound as Object, so text, BackColor and ForeColor are resolved at run
    ''' time; an argument without them fails only then.
    ''' </summary>
    Private Sub ColorSet(ByRef rbColor As Object)

        ' Removing the access-key ampersand stores the visible caption, so a caption "&W" is
        ' stored as "W".
        dBigCalculator.BCColor = Replace(rbColor.text, "&", "")
        dBigCalculator.BigBigCal_Color(rbColor.BackColor, rbColor.ForeColor)

        lbdBCColor.BackColor = rbColor.BackColor
        lbdBCColor.ForeColor = rbColor.ForeColor
    End Sub

    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        Me.Close()
    End Sub


    Private Sub dBCColor_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        With gbColor
            For i As Integer = 0 To .Controls.Count - 1
                ' Only controls directly inside gbColor whose names start with "rbColor" are
                ' compared; the loop stops at the first colour match.
                If Strings.Left(.Controls.Item(i).Name, 7) = "rbColor" Then
                    If dBigCalculator.BackColor = .Controls.Item(i).BackColor Then
                        .Controls.Item(i).Select()
                        Exit For
                    End If
                End If
            Next i
        End With
    End Sub
End Class
