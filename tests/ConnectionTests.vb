Imports System.Diagnostics
Imports System.IO
Imports WindowsApplication1

''' <summary>
''' Tests the Connection menu against the balancer script on its pseudo-terminal. Scanning adds
''' ports as menu items, and clicking the port item connects and reports the firmware version. A
''' second click disconnects. Old firmware, a bootloader or a silent line each end in one message
''' box. The menu items enabled after each outcome show which commands the form then allows.
''' </summary>
Public Class ConnectionTests

    <Fact>
    Public Sub ScanSerialPortsListsEachPortAsAMenuItem()
        WithForm(
            Sub(form)
                ' The balancer script is not running yet, so no menu item carries the Port name.
                Assert.Null(PortItem(form))
                Dim balancer = StartBalancer("")
                Try
                    form.ScanSerialPortsToolStripMenuItem.PerformClick()
                    Dim ports = IO.Ports.SerialPort.GetPortNames()
                    ' The ports appear at the top of the drop-down in reverse of GetPortNames
                    ' order, so only the first ports.Length items are compared.
                    Assert.Equal(ports.Reverse(), form.ConnectionToolStripMenuItem.DropDownItems.OfType(Of ToolStripMenuItem).Select(Function(i) i.Text).Take(ports.Length))
                    Assert.NotNull(PortItem(form))
                Finally
                    StopBalancer(balancer)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ConnectingShowsFirmwareVersionAndClickingAgainDisconnects()
        WithBalancer("--firmware 3.07",
            Sub(form)
                ' An empty list means connecting raised no message box; the status then quotes the
                ' version set by --firmware.
                Assert.Empty(ClickPort(form))
                Assert.Equal("Connected on " & Port & ".  Firmware version 3.07", form.ToolStripStatusLabel1.Text)
                Assert.True(PortItem(form).Checked)
                Assert.True(form.DeviceToolStripMenuItem.Enabled)
                Assert.True(form.ReadAllParametersToolStripMenuItem.Enabled)
                Assert.False(form.ScanSerialPortsToolStripMenuItem.Enabled)

                Assert.Empty(ClickPort(form))
                Assert.Equal("Disconnected.", form.ToolStripStatusLabel1.Text)
                Assert.False(form.SerialPort1.IsOpen)
                Assert.False(PortItem(form).Checked)
                Assert.False(form.DeviceToolStripMenuItem.Enabled)

                ' The stand-in keeps its line across a disconnect.
                ClickPort(form)
                Assert.StartsWith("Connected on", form.ToolStripStatusLabel1.Text)
            End Sub)
    End Sub

    ''' <summary>
    ''' Each case gives the script's options, the exact status text and the start of the one message
    ''' box shown.
    ''' </summary>
    <Theory>
    <InlineData("--firmware 2.09", "Connected on " & Port & ".  Firmware version 2.09", "Firmware Compatibility Error: Device firmware is too old")>
    <InlineData("--bootloader", "Connected on " & Port & ".  Firmware reprogramming required.", "Firmware Verification Error: Device firmware could not be verified")>
    Public Sub OldFirmwareOrBootloaderWarnsAndKeepsParameterMenusDisabled(options As String, status As String, message As String)
        WithBalancer(options,
            Sub(form)
                Assert.StartsWith(message, Assert.Single(ClickPort(form)))
                Assert.Equal(status, form.ToolStripStatusLabel1.Text)
                Assert.True(PortItem(form).Checked)
                ' Firmware update stays reachable while the parameter commands stay disabled.
                Assert.True(form.UpdateFirmwareToolStripMenuItem.Enabled)
                Assert.False(form.ReadSerialNumberToolStripMenuItem.Enabled)
                Assert.False(form.WriteAllParametersToolStripMenuItem.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub NoReplyIsAnErrorAndDisconnects()
        ' A line with nothing on its far end that reads or answers.
        Dim silent = Process.Start("socat", "pty,raw,echo=0,link=" & Port & " EXEC:""sleep 30""")
        ' The form can only list and open the port once this link exists; WaitFor throws a
        ' TimeoutException after 20 seconds.
        WaitFor(Function() File.Exists(Port))
        Try
            WithForm(
                Sub(form)
                    ' With nothing answering, the click shows one error and the form closes the
                    ' port again.
                    Assert.StartsWith("Communications Error: No data received from device.", Assert.Single(ClickPort(form)))
                    Assert.Equal("Not connected.", form.ToolStripStatusLabel1.Text)
                    Assert.False(form.SerialPort1.IsOpen)
                    Assert.False(form.DeviceToolStripMenuItem.Enabled)
                End Sub)
        Finally
            ' StopBalancer works for any process: it sends TERM, then waits for the exit and for
            ' the link at Port to disappear, so the next test can create the link again.
            StopBalancer(silent)
        End Try
    End Sub

End Class
