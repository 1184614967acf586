Imports WindowsApplication1

''' <summary>
''' Tests the Monitor tab. Its timer polls the balancer script and fills Panel2's group boxes, one
''' for each cell plus a total and a temperature, along with the lowest, highest and spread labels.
''' </summary>
Public Class MonitorTests

    ' Connects, shows the Monitor tab and lets it poll; returns each group's title, " off" if disabled.
    Private Shared Function Monitor(form As Form1) As String
        ClickPort(form)
        ' Index 2 is Monitor; selecting it starts Timer1, and the 1200 ms pump leaves time for
        ' polling.
        form.TabControl1.SelectedIndex = 2
        Assert.True(form.Timer1.Enabled)
        Pump(1200)
        Return String.Join(",", form.Panel2.Controls.OfType(Of GroupBox).Select(Function(g) g.Text & If(g.Enabled, "", " off")))
    End Function

    <Fact>
    Public Sub MonitorTabPollsCellVoltagesTemperatureAndBalancing()
        WithBalancer("--cells 3950,3960,3940,3970,3955,3950 --temperature 25",
            Sub(form)
                ' The total is the cell sum: 3.950+3.960+3.940+3.970+3.955+3.950 = 23.725 V.
                Assert.Equal("3.950V,3.960V,3.940V,3.970V,3.955V,3.950V,23.725V,+25C", Monitor(form))
                Assert.True(form.Panel2.Enabled)
                ' The lowest reading, 3.940 V, and the highest, 3.970 V, give a 30 mV spread.
                Assert.Equal({"3.940 V", "3.970 V", "30 mV"}, {form.Label50.Text, form.Label70.Text, form.Label56.Text})
                Assert.Equal(Color.Transparent, form.Label50.BackColor)
                Assert.Equal(SystemColors.ControlDark, form.TrackBar14.BackColor)
                Assert.Equal(SystemColors.Control, form.TrackBar13.BackColor)
                Assert.Equal(3970, form.TrackBar14.Value)

                form.TabControl1.SelectedIndex = 1
                ' Leaving the tab stops polling.
                Assert.False(form.Timer1.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub MonitorShowsInactiveCellsNoSensorAndLimitWarnings()
        WithBalancer("--cells 3100,4300,4000,4000 --temperature -21",
            Sub(form)
                ' Only four cells report, so groups five and six show no data and are disabled.
                ' The value -21 shows No sensor. 3100+4300+4000+4000 makes 15.400 V, with a 1200
                ' mV spread.
                Assert.Equal("3.100V,4.300V,4.000V,4.000V,no data off,no data off,15.400V,No sensor off", Monitor(form))
                Assert.Equal("1200 mV", form.Label56.Text)
                Assert.Equal(Color.Red, form.Label50.BackColor)
                Assert.Equal(Color.Red, form.Label70.BackColor)
                Assert.Equal(SystemColors.ControlDark, form.TrackBar12.BackColor)
                Assert.Equal(SystemColors.Control, form.TrackBar11.BackColor)
            End Sub)
    End Sub

    <Fact>
    Public Sub UninitialisedDeviceLeavesThePanelDisabledAndKeepsPolling()
        WithBalancer("--uninitialised",
            Sub(form)
                Assert.StartsWith("no data off,", Monitor(form))
                Assert.False(form.Panel2.Enabled)
                Assert.True(form.Timer1.Enabled)
            End Sub)
    End Sub

End Class
