Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports WindowsApplication1

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives Form1 as a user would: the form shown as the program shows it, the stand-in balancer
' from stubs/ on a pseudo-terminal, and modal windows answered from a timer inside their loop.
Module Harness

    Public ReadOnly Root As String = FindRoot()
    Public Const Port As String = "/dev/ttyUSB7"
    ' Files the tests write; each run starts it empty.
    Public ReadOnly Scratch As String = NewScratch()

    Private Function NewScratch() As String
        Dim dir = Path.Combine(Path.GetTempPath(), "balancer-tests")
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    Private Function FindRoot() As String
        Dim dir = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(dir, "stubs"))
            dir = Path.GetDirectoryName(dir.TrimEnd("/"c))
        Loop
        Return dir
    End Function

    ' Starts the stand-in balancer on Port with the given options.
    Function StartBalancer(options As String) As Process
        Dim info As New ProcessStartInfo("bash", Path.Combine(Root, "stubs/balancer.sh") & " " & options)
        info.UseShellExecute = False
        info.EnvironmentVariables("BALANCER_PORT") = Port
        Dim balancer = Process.Start(info)
        WaitFor(Function() File.Exists(Port))
        Return balancer
    End Function

    Sub StopBalancer(balancer As Process)
        Process.Start("kill", "-TERM " & balancer.Id).WaitForExit()
        balancer.WaitForExit()
        WaitFor(Function() Not File.Exists(Port))
    End Sub

    ' Sends a request to the stand-in on Port, as the program would, and returns count reply bytes.
    Function Exchange(count As Integer, ParamArray request As Byte()) As Byte()
        Using line As New IO.Ports.SerialPort(Port)
            line.Open()
            line.Write(request, 0, request.Length)
            Dim reply(count - 1) As Byte
            WaitFor(Function() line.BytesToRead >= count)
            If count > 0 Then line.Read(reply, 0, count)
            Return reply
        End Using
    End Function

    ' Form1's default instance, shown as My.MyApplication shows it.
    Function ShowForm() As Form1
        Dim form = WindowsApplication1.My.MyProject.Forms.Form1
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ' Closes the form, answering No to a question about unsaved changes.
    Sub CloseForm(form As Form1)
        If Not form.IsDisposed Then Answer(Sub() form.Close(), DialogResult.No)
        WindowsApplication1.My.MyProject.Forms.Form1 = Nothing
    End Sub

    ' Runs test on the form shown, then closes it.
    Sub WithForm(test As Action(Of Form1))
        Dim form = ShowForm()
        Try
            test(form)
        Finally
            CloseForm(form)
        End Try
    End Sub

    ' Runs test on the form shown with the stand-in balancer started with options, then stops both.
    Sub WithBalancer(options As String, test As Action(Of Form1))
        Dim balancer = StartBalancer(options)
        Try
            WithForm(test)
        Finally
            StopBalancer(balancer)
        End Try
    End Sub

    Function PortItem(form As Form1) As ToolStripMenuItem
        Return CType(form.ConnectionToolStripMenuItem.DropDownItems(Port), ToolStripMenuItem)
    End Function

    ' Clicks the stand-in's port in the Connection menu; returns the messages shown.
    Function ClickPort(form As Form1) As List(Of String)
        Return Answer(Sub() PortItem(form).PerformClick())
    End Function

    Sub Pump(milliseconds As Integer)
        Dim until = Now.AddMilliseconds(milliseconds)
        Do While Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    Sub WaitFor(condition As Func(Of Boolean))
        Dim until = Now.AddSeconds(20)
        Do Until condition()
            If Now > until Then Throw New TimeoutException()
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ' Runs action and answers each modal window that opens meanwhile with the next answer: a
    ' DialogResult for a message box, a file path for a file dialog. Returns what each showed:
    ' "caption: text" for a message box, the title for a file dialog.
    Function Answer(action As Action, ParamArray answers As Object()) As List(Of String)
        Dim shown As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso Not answered.Contains(f)).ToList()
                    answered.Add(dialog)
                    Dim reply = If(shown.Count < answers.Length, answers(shown.Count), DialogResult.Cancel)
                    Dim text = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If text IsNot Nothing Then
                        shown.Add(dialog.Text & ": " & CStr(text.GetValue(dialog)))
                        dialog.DialogResult = CType(reply, DialogResult)
                    Else
                        shown.Add(dialog.Text)
                        If TypeOf reply Is String Then
                            Dim name = dialog.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                            name.Text = CStr(reply)
                            CType(dialog.AcceptButton, Button).PerformClick()
                        Else
                            dialog.DialogResult = DialogResult.Cancel
                        End If
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
            Pump(100)
        Finally
            timer.Dispose()
        End Try
        Return shown
    End Function

End Module
