Namespace My

    Partial Friend Class MyApplication

        ' The program starts on the connection window; closing it ends the program.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PWIN02.SelectCom
        End Sub

    End Class

End Namespace
