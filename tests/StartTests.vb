Imports WindowsApplication1

''' <summary>
''' Runs the program's own Main and inspects the main window from a timer that fires inside Main's
''' message loop.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub ProgramOpensMainWindowWithItsTabsPicturesStatusAndScannedPorts()
        Dim balancer = StartBalancer("")
        Dim seen As String = Nothing
        Dim timer As New Windows.Forms.Timer With {.Interval = 500}
        AddHandler timer.Tick,
            Sub()
                timer.Stop()
                ' Main blocks until the window closes, so the checks run here and then close the
                ' window to let Main return.
                Dim form = CType(Application.OpenForms(0), Form1)
                seen = String.Join("|", form Is WindowsApplication1.My.MyProject.Forms.Form1,
                                   String.Join(",", form.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text)),
                                   form.PictureBox1.Image IsNot Nothing, form.PictureBox2.Image IsNot Nothing, form.Icon IsNot Nothing,
                                   form.ToolStripStatusLabel1.Text, form.ComboBox1.SelectedIndex, form.ComboBox2.SelectedIndex,
                                   PortItem(form) IsNot Nothing)
                form.Close()
            End Sub
        timer.Start()
        Try
            WindowsApplication1.My.MyApplication.Main({})
        Finally
            StopBalancer(balancer)
        End Try
        ' Expected results: the default instance, three tabs, both pictures and an icon, Ready
        ' status, both combo boxes at index 0, and the port item from the start-up scan.
        Assert.Equal("True|About,Configure,Monitor|True|True|True|Ready|0|0|True", seen)
    End Sub

End Class
