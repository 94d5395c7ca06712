''' <summary>
''' Shows a panel of function keys for the main calculator window and keeps its angle unit and
''' inverse setting in step with that window. Load wraps each of the 21 buttons in a CBtnClass with
''' a "BF"-prefixed label and an action code. Each activation copies the unit, inverse check and
''' colors in, and closing copies unit and inverse back unless Cancel was used.
''' </summary>
Public Class Functions

    Dim CBtnCls(20) As CBtnClass
    Dim tlTip As New ToolTip

    Private Sub Functions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Btns As New Collection
        Dim Acts(20) As String

        With tlTip
            .AutoPopDelay = 5000
            .InitialDelay = 500
            .ReshowDelay = 500
            .ShowAlways = True

            .SetToolTip(cmbCancel, "関数の指示をキャンセル")
            .SetToolTip(cbInverse, "逆関数の指定チェック")
            .SetToolTip(cmbRDG, "角度の単位の選択")
        End With

        ' Acts(i) must stay in the same position as the i-th button added to Btns below, because
        ' wrapper i gets the label "BF" plus Acts(i), for example "BFSin" for index 6.
        Acts(00) = "Pai"
        Acts(01) = "Mod"
        Acts(02) = "^"
        Acts(03) = "^3"
        Acts(04) = "√"
        Acts(05) = "3√"
        Acts(06) = "Sin"
        Acts(07) = "Cos"
        Acts(08) = "Tan"
        Acts(09) = "Sinh"
        Acts(10) = "Cosh"
        Acts(11) = "Tanh"
        Acts(12) = "e^"
        Acts(13) = "Ln"
        Acts(14) = "Log"
        Acts(15) = "!"
        Acts(16) = "Abs"
        Acts(17) = "Round"
        Acts(18) = "Fix"
        Acts(19) = "("
        Acts(20) = ")"

        Btns.Add(cmbPai)
        Btns.Add(cmbMod)
        Btns.Add(cmbxy)
        Btns.Add(cmbx3)
        Btns.Add(cmbRoot)
        Btns.Add(cmb3Root)
        Btns.Add(cmbSin)
        Btns.Add(cmbCos)
        Btns.Add(cmbTan)
        Btns.Add(cmbSinh)
        Btns.Add(cmbCosh)
        Btns.Add(cmbTanh)
        Btns.Add(cmbEx)
        Btns.Add(cmbLn)
        Btns.Add(cmbLog)
        Btns.Add(cmbFactorial)
        Btns.Add(cmbAbs)
        Btns.Add(cmbRound)
        Btns.Add(cmbFix)
        Btns.Add(cmbLParenthesis)
        Btns.Add(cmbRParenthesis)

        For i As Int16 = 0 To 20
            CBtnCls(i) = New CBtnClass
            With CBtnCls(i)
                ' Collection is 1-based, so wrapper i takes item i+1, which is the button added in
                ' the same position as Acts(i).
                .Cmd = Btns(i + 1)
                .Cha = "BF" & Acts(i)
            End With
        Next
        CBtnCls(0).Act = "nPai"
        CBtnCls(1).Act = "c2b"
        CBtnCls(2).Act = "c2c"
        CBtnCls(3).Act = "c1a"

        ' The codes are layered. Indexes 4 to 18 start as "c1p", and the next loop appends "a" to
        ' indexes 6 to 11, so Sin becomes "c1pa". Index 15 is then overwritten with "c1a".
        For i As Int16 = 4 To 18
            CBtnCls(i).Act = "c1p"
        Next

        For i As Int16 = 6 To 11
            CBtnCls(i).Act += "a"
        Next

        CBtnCls(15).Act = "c1a"
        CBtnCls(19).Act = "cep"
        CBtnCls(20).Act = "cea"
    End Sub

    Private Sub cmbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancel.Click
        boWriteBack = False
        Close()
    End Sub

    ''' <summary>
    ''' Activated sets it each time and the Cancel button clears it, so closing by Cancel leaves
    ''' the main calculator's angle unit and inverse choice unchanged.
    ''' </summary>
    Dim boWriteBack As Boolean
    Private Sub Functions_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' This runs on every activation, so the panel picks up changes made in the main window
        ' since it was last shown.
        cmbRDG.Text = My.Forms.dBigCalculator.lbAngle.Text
        cbInverse.Checked = My.Forms.dBigCalculator.cbInverse.Checked

        Functions_Color()
        boWriteBack = True
    End Sub

    Private Sub Functions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If boWriteBack = True Then
            My.Forms.dBigCalculator.lbAngle.Text = cmbRDG.Text
            My.Forms.dBigCalculator.cbInverse.Checked = cbInverse.Checked
        End If
    End Sub


    Private Sub Functions_Color()
        Me.BackColor = My.Forms.dBigCalculator.BackColor
        Dim tColor As Color = My.Forms.dBigCalculator.Tag
        lbRDG.ForeColor = tColor
        cbInverse.ForeColor = tColor
        lbInverse.ForeColor = tColor
        lbFunctionsTitle.ForeColor = tColor
        lbMaker.ForeColor = tColor
    End Sub

    Private Sub cmbRDG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRDG.TextChanged
        ' Any text other than the three unit names becomes "Radian". That assignment raises this
        ' handler again, which then finds a valid name and stops.
        If cmbRDG.Text <> "Degree" And cmbRDG.Text <> "Gradian" AndAlso cmbRDG.Text <> "Radian" Then cmbRDG.Text = "Radian"
    End Sub
End Class
