Namespace My

    'Starts the program with the MeldaVelBMP form as its window.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.texttobmp.MeldaVelBMP
        End Sub

    End Class

End Namespace
