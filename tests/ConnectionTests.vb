Imports System.Diagnostics
Imports System.IO
Imports WindowsApplication1

Public Class ConnectionTests

    <Fact>
    Public Sub ScanSerialPortsListsEachPortAsAMenuItem()
        Dim form = ShowForm()
        Dim balancer As Process = Nothing
        Try
            Assert.Null(PortItem(form))
            balancer = StartBalancer()
            form.ScanSerialPortsToolStripMenuItem.PerformClick()
            Assert.Equal(IO.Ports.SerialPort.GetPortNames().Reverse(),
                         form.ConnectionToolStripMenuItem.DropDownItems.OfType(Of ToolStripMenuItem).Select(Function(i) i.Text).Take(IO.Ports.SerialPort.GetPortNames().Length))
            Assert.NotNull(PortItem(form))
        Finally
            CloseForm(form)
            If balancer IsNot Nothing Then StopBalancer(balancer)
        End Try
    End Sub

    <Fact>
    Public Sub ConnectingShowsFirmwareVersionAndClickingAgainDisconnects()
        Dim balancer = StartBalancer("--firmware", "3.07")
        Dim form = ShowForm()
        Try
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
        Finally
            CloseForm(form)
            StopBalancer(balancer)
        End Try
    End Sub

    <Theory>
    <InlineData("--firmware 2.09", "Connected on " & Port & ".  Firmware version 2.09", "Firmware Compatibility Error: Device firmware is too old")>
    <InlineData("--bootloader", "Connected on " & Port & ".  Firmware reprogramming required.", "Firmware Verification Error: Device firmware could not be verified")>
    Public Sub OldFirmwareOrBootloaderWarnsAndKeepsParameterMenusDisabled(options As String, status As String, message As String)
        Dim balancer = StartBalancer(options.Split(" "c))
        Dim form = ShowForm()
        Try
            Dim shown = ClickPort(form)
            Assert.StartsWith(message, Assert.Single(shown))
            Assert.Equal(status, form.ToolStripStatusLabel1.Text)
            Assert.True(PortItem(form).Checked)
            Assert.True(form.UpdateFirmwareToolStripMenuItem.Enabled)
            Assert.False(form.ReadSerialNumberToolStripMenuItem.Enabled)
            Assert.False(form.WriteAllParametersToolStripMenuItem.Enabled)
        Finally
            CloseForm(form)
            StopBalancer(balancer)
        End Try
    End Sub

    <Fact>
    Public Sub NoReplyIsAnErrorAndDisconnects()
        ' A line with nothing on its far end that reads or answers.
        Dim silent = Process.Start("socat", "pty,raw,echo=0,link=" & Port & " EXEC:""sleep 30""")
        WaitFor(Function() File.Exists(Port))
        Dim form = ShowForm()
        Try
            Dim shown = ClickPort(form)
            Assert.StartsWith("Communications Error: No data received from device.", Assert.Single(shown))
            Assert.Equal("Not connected.", form.ToolStripStatusLabel1.Text)
            Assert.False(form.SerialPort1.IsOpen)
            Assert.False(form.DeviceToolStripMenuItem.Enabled)
        Finally
            CloseForm(form)
            StopBalancer(silent)
        End Try
    End Sub

End Class
