Namespace My

    'メイン フォームを Form1 に設定します。
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.CSVRead.Form1
        End Sub
    End Class
End Namespace
