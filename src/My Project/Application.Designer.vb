Namespace My
    ''' <summary>
    ''' The compiler's Windows Forms application framework supplies Sub Main and My.Forms; this
    ''' names the form it opens first.
    ''' </summary>
    Partial Friend Class MyApplication
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.galdanor.Main
        End Sub
    End Class
End Namespace
