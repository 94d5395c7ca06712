Option Strict On
Option Explicit On


Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' The main window is the default instance of dBigCalculator, the one that every file
        ''' reaches as dBigCalculator or My.Forms.dBigCalculator.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.dBigCalculator_VBNET.dBigCalculator
        End Sub
    End Class
End Namespace
