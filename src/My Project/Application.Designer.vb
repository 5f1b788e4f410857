Namespace My

    ' === Start ===

    Partial Friend Class MyApplication

        ''' <summary>
        ''' The main form is frmMain's default instance, the one other forms address as frmMain.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerStepThrough()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.LineMon.My.MyProject.Forms.frmMain
        End Sub

    End Class

End Namespace
