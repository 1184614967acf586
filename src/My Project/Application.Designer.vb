Namespace My

    Partial Friend Class MyApplication

        ' The main form is Form1's default instance, whose controls Group1, Group4, Group5 and
        ' Group8 read their titles from.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.WindowsApplication1.Form1
        End Sub

    End Class

End Namespace
