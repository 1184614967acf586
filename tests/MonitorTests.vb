Imports WindowsApplication1

Public Class MonitorTests

    Private Shared Function Groups(form As Form1) As String
        Return String.Join(",", form.Panel2.Controls.OfType(Of GroupBox).Select(Function(g) g.Text & If(g.Enabled, "", " off")))
    End Function

    <Fact>
    Public Sub MonitorTabPollsCellVoltagesTemperatureAndBalancing()
        Dim balancer = StartBalancer("--cells", "3950,3960,3940,3970,3955,3950", "--temperature", "25")
        Dim form = ShowForm()
        Try
            ClickPort(form)
            Assert.False(form.Timer1.Enabled)
            form.TabControl1.SelectedIndex = 2
            Assert.True(form.Timer1.Enabled)
            Pump(1200)
            Assert.True(form.Panel2.Enabled)
            Assert.Equal("3.950V,3.960V,3.940V,3.970V,3.955V,3.950V,23.725V,+25C", Groups(form))
            Assert.Equal({"3.940 V", "3.970 V", "30 mV"}, {form.Label50.Text, form.Label70.Text, form.Label56.Text})
            Assert.Equal(Color.Transparent, form.Label50.BackColor)
            Assert.Equal(SystemColors.ControlDark, form.TrackBar14.BackColor)
            Assert.Equal(SystemColors.Control, form.TrackBar13.BackColor)
            Assert.Equal(3970, form.TrackBar14.Value)

            form.TabControl1.SelectedIndex = 1
            Assert.False(form.Timer1.Enabled)
        Finally
            CloseForm(form)
            StopBalancer(balancer)
        End Try
    End Sub

    <Fact>
    Public Sub MonitorShowsInactiveCellsNoSensorAndLimitWarnings()
        Dim balancer = StartBalancer("--cells", "3100,4300,4000,4000", "--temperature", "-21")
        Dim form = ShowForm()
        Try
            ClickPort(form)
            form.TabControl1.SelectedIndex = 2
            Pump(1200)
            Assert.Equal("3.100V,4.300V,4.000V,4.000V,no data off,no data off,15.400V,No sensor off", Groups(form))
            Assert.Equal("1200 mV", form.Label56.Text)
            Assert.Equal(Color.Red, form.Label50.BackColor)
            Assert.Equal(Color.Red, form.Label70.BackColor)
            Assert.Equal(SystemColors.ControlDark, form.TrackBar12.BackColor)
            Assert.Equal(SystemColors.Control, form.TrackBar11.BackColor)
        Finally
            CloseForm(form)
            StopBalancer(balancer)
        End Try
    End Sub

    <Fact>
    Public Sub UninitialisedDeviceLeavesThePanelDisabledAndKeepsPolling()
        Dim balancer = StartBalancer("--uninitialised")
        Dim form = ShowForm()
        Try
            ClickPort(form)
            form.TabControl1.SelectedIndex = 2
            Pump(1200)
            Assert.False(form.Panel2.Enabled)
            Assert.True(form.Timer1.Enabled)
            Assert.Equal("no data", form.GroupBox11.Text)
        Finally
            CloseForm(form)
            StopBalancer(balancer)
        End Try
    End Sub

End Class
