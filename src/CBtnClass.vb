''' <summary>
''' Wraps one button with a code string and an action string; a click forwards both to
''' dBigCalculator.CmdBtn_Control, and the code's first two characters choose the path.
''' </summary>
Public Class CBtnClass
    Private WithEvents m_CmdBtn As Button
    Private m_strChar As String
    Private m_strAct As String

    Public Property Cmd() As Button
        Get
            Return m_CmdBtn
        End Get
        Set(value As Button)
            m_CmdBtn = value
        End Set
    End Property
    Public Property Cha() As String
        Get
            Return m_strChar
        End Get
        Set(value As String)
            m_strChar = value
        End Set
    End Property
    Public Property Act() As String
        Get
            Return m_strAct
        End Get
        Set(value As String)
            m_strAct = value
        End Set
    End Property
    ''' <summary>
    ''' For code "BS7" it passes "7" (the text from the third character on) with the action; "BF"
    ''' also closes FuncF first; any other prefix, or no code, does nothing.
    ''' </summary>
    Public Sub m_CmdBtn_Click(sender As Object, e As EventArgs) Handles m_CmdBtn.Click
        If Left(m_strChar, 2) = "BS" Then
            dBigCalculator.CmdBtn_Control(Mid(m_strChar, 3), m_strAct)
        ElseIf Left(m_strChar, 2) = "BF" Then
            dBigCalculator.FuncF.Close()
            dBigCalculator.CmdBtn_Control(Mid(m_strChar, 3), m_strAct)

        End If
    End Sub
End Class
