Option Compare Text
Imports System.IO
Imports System.IO.Ports
Imports System.Xml
Imports System.Xml.Serialization
Imports VB = Microsoft.VisualBasic
Imports System.Globalization
Partial Public Class Form1
    Inherits Form

    Shared FileName As String = ""

    'Constructor
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Direct calls to non-English format conversion functions to use English/US notation.
        ' This ensures that numbers are converted for serial data packets as expected.
        CultureInfo.DefaultThreadCurrentCulture = CultureInfo.InvariantCulture
        CultureInfo.DefaultThreadCurrentUICulture = CultureInfo.InvariantCulture

        ' Initialize ComboBoxes
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0

        ' Search for available serial ports and update Device menu
        ScanSerialPorts()

        ' Flag Parameters as starting in a saved state
        UnsavedParameters = False

    End Sub

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Response As DialogResult

        If UnsavedParameters Then
            ' There are unsaved parameter changes.  Give the user the opportunity to save them.
            Response = MessageBox.Show("Save changes?", "Parameters have changed", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

            If Response = System.Windows.Forms.DialogResult.Cancel Then
                ' The user may have hit Cancel accidentally.  Back out of closing.
                e.Cancel = True
            ElseIf Response = System.Windows.Forms.DialogResult.Yes Then
                ' When Save falls through to SaveAs and the dialog is cancelled, the flag stays
                ' True and the form stays open.
                Save()
                ' If the file wasn't saved, UnsavedParameters will still be True.
                e.Cancel = UnsavedParameters
            End If
            ' Otherwise, the user clicked No and UnsavedParameters will still be True, closing the form anyway.

        End If
    End Sub

    'Close serial port when closing the app
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosed

        ' An empty message clears the status text.
        CloseSerialPort("")

    End Sub

    ' Write byte array to serial port
    Private Function WriteBytes(ByVal ParamArray TxData() As Byte) As Boolean
        Try
            SerialPort1.Write(TxData, 0, TxData.Length)

        Catch ex As Exception
            ' Error reading from serial port
            InvalidSerialPort()
            ' By this point InvalidSerialPort has closed the port and rescanned.
            Return False
        End Try

        Return True
    End Function

    ' Read byte array from serial port
    Private Function ReadBytes(ByVal RxByteCount As Byte, ByVal ParamArray TxData() As Byte) As Byte()
        ' An empty array means no byte arrived. Callers tell a failed exchange from a good one
        ' only by the returned length.
        Dim RxData(-1) As Byte
        Dim time As Date

        Try
            ' Write bytes to request data
            SerialPort1.Write(TxData, 0, TxData.Length)

            ' Wait for first response byte
            time = Now
            Do
                If Now.Subtract(time) > TimeSpan.FromMilliseconds(1500) Then
                    If RxData.Length = 0 Then
                        ' On timeout an empty array means no reply at all. A single byte other
                        ' than "C" closes the port. A lone "C" leaves the port open and is
                        ' returned, and MenuItem_Click reports that reprogramming is needed.
                        CloseSerialPort("Serial communications error.")
                        MessageBox.Show("No data received from device." & vbNewLine & vbNewLine & "Please check your connections and try to open the serial port again.", "Communications Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ElseIf RxData(0) <> AscW("C"c) Then
                        CloseSerialPort("Serial communications error.")
                        MessageBox.Show("Invalid data received from device." & vbNewLine & vbNewLine & "Please check your connections and try to open the serial port again.", "Communications Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    Return RxData
                End If

                If SerialPort1.BytesToRead > 0 Then
                    ReDim RxData(0)
                    SerialPort1.Read(RxData, 0, 1)

                    ' 0xFE is also the first byte of every request and marks the start of a reply.
                    ' Any other byte is overwritten by the next byte read, so only the last stray
                    ' byte is kept.
                    If RxData(0) = ConfigCmd.StartByte Then
                        Exit Do
                    End If
                End If
            Loop

            ' Wait for the remaining response byte(s)
            time = Now
            ' This loop and the one above spin on the UI thread, so the window does not respond
            ' for up to 1.5 s plus 0.5 s.
            Do While SerialPort1.BytesToRead < (RxByteCount - 1)
                If Now.Subtract(time) > TimeSpan.FromMilliseconds(500) Then
                    ToolStripStatusLabel1.Text = "Error reading from device."
                    MessageBox.Show("Insufficient data received from device." & vbNewLine & vbNewLine & "Please check your connections and try again.", "Communications Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Returns a one-byte array holding 0xFE. The port stays open, and callers see
                    ' a length shorter than they asked for.
                    Return RxData
                End If
            Loop

            ' Read the remaining byte(s)
            ReDim Preserve RxData(RxByteCount - 1)
            SerialPort1.Read(RxData, 1, RxByteCount - 1)

        Catch ex As Exception
            ' Error reading from serial port
            InvalidSerialPort()
        End Try

        Return RxData
    End Function

    ' Close serial port and update GUI elements
    Private Sub CloseSerialPort(ByVal message As String)
        Dim i As Integer

        DeviceToolStripMenuItem.Enabled = False
        ScanSerialPortsToolStripMenuItem.Enabled = True

        ' Disable GUI elements when the serial port closes
        SetUIEnables(False)

        ' Uncheck all serial port menu items
        For i = 0 To ConnectionToolStripMenuItem.DropDownItems.Count - 3
            ' The last two drop-down items are fixed entries. Port items fill indexes 0 to Count-3
            ' because ScanSerialPorts inserts them at the front.
            CType(ConnectionToolStripMenuItem.DropDownItems(i), ToolStripMenuItem).Checked = False
        Next

        ' Close the serial port
        If SerialPort1.IsOpen Then
            SerialPort1.Close()
        End If

        ToolStripStatusLabel1.Text = message

    End Sub

    ' Scan for available serial ports and populate menu
    Private Sub ScanSerialPorts()
        Dim COMPorts() As String
        Dim COM As String
        Dim MenuItem As ToolStripMenuItem

        ' Remove all serial port menu items
        While ConnectionToolStripMenuItem.DropDownItems.Count > 2
            ' Keeps the two fixed entries, which always sit at the end of the list.
            ConnectionToolStripMenuItem.DropDownItems.RemoveAt(0)
        End While

        ' Read available serial ports
        COMPorts = SerialPort.GetPortNames

        ' Create menu items for all serial ports and add them to the menu
        For Each COM In COMPorts
            MenuItem = New ToolStripMenuItem
            MenuItem.Name = COM
            MenuItem.Text = COM
            AddHandler MenuItem.Click, AddressOf MenuItem_Click
            ' Inserting at 0 keeps the fixed entries last, and it lists ports in reverse
            ' GetPortNames order.
            ConnectionToolStripMenuItem.DropDownItems.Insert(0, MenuItem)
        Next

    End Sub

    ' Enable/Disable GUI elements related to the application
    Private Sub SetUIEnables(ByVal ApplicationFlag As Boolean)
        ReadSerialNumberToolStripMenuItem.Enabled = ApplicationFlag
        ReadAllParametersToolStripMenuItem.Enabled = ApplicationFlag
        WriteAllParametersToolStripMenuItem.Enabled = ApplicationFlag

        ' Panel2 is enabled only by GetMeasuredValues once a full reading arrives.
        Panel2.Enabled = False

        ' Polling runs only while connected and the third tab is shown.
        ' TabControl1_SelectedIndexChanged applies the same rule.
        Timer1.Enabled = ApplicationFlag And (TabControl1.SelectedIndex = 2)

    End Sub

    'Connect/disconnect serial port
    Private Sub MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MenuItem As ToolStripMenuItem
        Dim RxData() As Byte
        Dim IsChecked As Boolean

        MenuItem = sender
        ' Read Checked before CloseSerialPort unchecks every port item. Clicking the connected
        ' port therefore only disconnects it.
        IsChecked = MenuItem.Checked

        CloseSerialPort("Disconnected.")

        If IsChecked = False Then
            Try
                ' Open the serial port, set parameters, and restart it.
                SerialPort1.PortName = MenuItem.Text
                SerialPort1.Open()

                ' Check if the device has been programmed with the Battery Balancer firmware
                RxData = ReadBytes(3, ConfigCmd.StartByte, ConfigCmd.Get_Firmware_Version, 0)   ' Read firmware version number

                Select Case RxData.Length
                    Case 1
                        If RxData(0) = AscW("C"c) Then
                            ToolStripStatusLabel1.Text = "Connected on " & SerialPort1.PortName & ".  Firmware reprogramming required."

                            ' Warn the user that the firmware couldn't be verified and needs to be reprogrammed.
                            MessageBox.Show("Device firmware could not be verified." & vbNewLine & vbNewLine & "Please update the firmware.", "Firmware Verification Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            ' Invalid response or a stalled reply.  Disconnect.
                            CloseSerialPort("Not connected.")
                            Exit Sub
                        End If

                    ' Byte 2 is the major version and byte 1 the two-digit minor, so bytes 3 and 7
                    ' display as "3.07".
                    Case 3
                        ' The device is connected.  Display the firmware version.
                        ToolStripStatusLabel1.Text = "Connected on " & SerialPort1.PortName & ".  Firmware version " & RxData(2).ToString() & "." & RxData(1).ToString("00")

                        ' Below version 3 the port stays open and the item checked, but the
                        ' parameter menus and the live view stay disabled.
                        If RxData(2) < 3 Then
                            ' Display a warning if the firmware version isn't compatible with this software.
                            MessageBox.Show("Device firmware is too old for this software." & vbNewLine & vbNewLine & "Please update the firmware to v3.00 or later.", "Firmware Compatibility Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            ' Enable GUI elements
                            SetUIEnables(True)
                        End If

                    Case Else
                        ' Invalid response.  Disconnect.
                        CloseSerialPort("Not connected.")
                        Exit Sub
                End Select

                MenuItem.Checked = True
                DeviceToolStripMenuItem.Enabled = True
                ScanSerialPortsToolStripMenuItem.Enabled = False

            Catch ex As Exception
                ' Error reading from serial port
                InvalidSerialPort()
            End Try
        End If
    End Sub

    ' Display a warning if the serial port is invalid.
    Private Sub InvalidSerialPort()
        CloseSerialPort("Serial communications error.")

        ScanSerialPorts()

        MessageBox.Show(SerialPort1.PortName & " has become invalid for some reason." & vbNewLine & vbNewLine & "Check your connections, rescan for available ports, and try to open the serial port again.", "Communications Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    ' Range check a value and set accordingly.
    Private Sub RangeCheckNumericUpDown(ByVal Value As Decimal, ByVal nud As NumericUpDown)
        ' Clamping is needed because assigning a Value outside Minimum..Maximum throws
        ' ArgumentOutOfRangeException. RangeCheckTrackBar does the same for TrackBar.
        If Value > nud.Maximum Then
            nud.Value = nud.Maximum
        ElseIf Value < nud.Minimum Then
            nud.Value = nud.Minimum
        Else
            nud.Value = Value
        End If
    End Sub

    ''' <summary>
    ''' Reads the 29-byte parameter block and fills the controls. Reply index n holds the n-th data
    ''' byte written by SetParameters.
    ''' </summary>
    Private Function GetParameters() As Boolean
        Dim RxData() As Byte
        Dim cell As Byte
        Dim radio As Byte

        ' Read all parameters
        RxData = ReadBytes(30, ConfigCmd.StartByte, ConfigCmd.Set_Get_Parameters, 0)

        ' Only a complete reply is used. A short one returns before any control changes.
        If RxData.Length < 30 Then
            Return False
        End If

        ' Parameters successfully received.
        ' Update GUI elements based on each parameter.

        ' Populate the UI radio buttons with the settings.
        ' This assumes that the particular bit in the mask that is set has a corresponding numbered radio button.
        cell = 6
        For Each r As RadioButton In GroupBox1.Controls.OfType(Of RadioButton)()
            ' The low three bits are compared with 6, 5, 4 for successive radio buttons in
            ' Controls order. SetParameters walks the same order, so the two must stay in step.
            If (RxData(1) And 7) = cell Then
                r.Checked = True
                Exit For
            End If
            cell -= 1
        Next

        radio = 1
        For Each r As RadioButton In GroupBox4.Controls.OfType(Of RadioButton)()
            ' Button n, counting from 0, matches bit n of byte 3. The first button whose bit is
            ' set wins.
            If RxData(3) And radio Then
                r.Checked = True
                Exit For
            End If
            radio <<= 1
        Next

        ' Values are little-endian millivolts. For example, byte 6 = 0x10 and byte 5 = 0x68 give
        ' 4200, which shows as 4.200.
        RangeCheckNumericUpDown((256 * RxData(6) + RxData(5)) / 1000D, NumericUpDown2)
        RangeCheckNumericUpDown((256 * RxData(8) + RxData(7)) / 1000D, NumericUpDown8)
        CheckBox3.Checked = RxData(9)
        ' Stored in tenths, so 25 shows as 2.5.
        RangeCheckNumericUpDown(RxData(10) / 10D, NumericUpDown11)
        RangeCheckNumericUpDown((256 * RxData(12) + RxData(11)) / 1000D, NumericUpDown5)
        RangeCheckNumericUpDown((256 * RxData(14) + RxData(13)) / 1000D, NumericUpDown6)
        RangeCheckNumericUpDown(RxData(15), NumericUpDown7)
        CheckBox1.Checked = RxData(16)
        CheckBox2.Checked = RxData(17)
        RangeCheckNumericUpDown(RxData(18) / 10D, NumericUpDown1)
        RangeCheckNumericUpDown(256 * RxData(20) + RxData(19), NumericUpDown9)

        ' Assign the combobox ComboBox2 index based on the CAN bit rate.
        Select Case RxData(21) And &H3F
            Case 0 : ComboBox2.SelectedIndex = 0    ' 1 Mb/S
            Case 1 : ComboBox2.SelectedIndex = 1    ' 500 kb/S
            Case 3 : ComboBox2.SelectedIndex = 2    ' 250 kb/S
            Case 7 : ComboBox2.SelectedIndex = 3    ' 125 kb/S
            ' Returning False here leaves the controls above already updated.
            Case Else : Return False
        End Select

        ' Assign the combobox ComboBox1 index based on the PMU installed location.
        Select Case RxData(22) And &HC
            ' Bit 2 or bit 3 of byte 22 equals 1 << (index + 2), as written by SetParameters.
            Case 4 : ComboBox1.SelectedIndex = 0    ' Aft
            Case 8 : ComboBox1.SelectedIndex = 1    ' Forward
            Case Else : Return False
        End Select

        RangeCheckNumericUpDown(256 * RxData(24) + RxData(23), NumericUpDown10)
        ' Reads a signed byte. For example, 0xF6 = 246 gives 246 - 256 = -10, and values below
        ' 0x80 are unchanged.
        RangeCheckNumericUpDown(RxData(25) - ((RxData(25) And &H80) << 1), NumericUpDown12)
        RangeCheckNumericUpDown(RxData(26) - ((RxData(26) And &H80) << 1), NumericUpDown13)
        RangeCheckNumericUpDown((256 * RxData(28) + RxData(27)) / 1000D, NumericUpDown3)
        RangeCheckNumericUpDown(RxData(29), NumericUpDown4)

        Return True
    End Function

    Private Function SetParameters() As Boolean
        Dim cell As Byte
        Dim radio As Byte
        Dim mask As Byte

        ' Populate the wireless data with the values.
        ' This assumes that the particular bit in the mask that is set has a corresponding numbered radio button.
        cell = 6
        For Each r As RadioButton In GroupBox1.Controls.OfType(Of RadioButton)()
            If r.Checked Then
                Exit For
            End If
            cell -= 1
        Next

        ' One bit per cell: 4 cells give 0x0F and 5 give 0x1F. Any other count keeps 0x3F.
        mask = &H3F
        Select Case cell
            Case 4 : mask = &HF
            Case 5 : mask = &H1F
        End Select

        radio = 1
        For Each r As RadioButton In GroupBox4.Controls.OfType(Of RadioButton)()
            If r.Checked Then
                Exit For
            End If
            radio <<= 1
        Next

        ' Decimal to Integer rounds, so 4.2 V becomes 4200 mV.
        Dim threshold0 As Integer = NumericUpDown2.Value * 1000
        Dim threshold1 As Integer = NumericUpDown8.Value * 1000
        Dim voltlimit0 As Integer = NumericUpDown5.Value * 1000
        Dim voltlimit1 As Integer = NumericUpDown6.Value * 1000
        Dim candevaddr As Integer = NumericUpDown9.Value
        Dim pmuintaddr As Integer = NumericUpDown10.Value
        ' Adding 256 and later masking with 0xFF gives the two's-complement byte. For example, -10
        ' becomes 246 (0xF6), and 25 becomes 281, which masks to 25.
        Dim templim0 As Integer = CInt(NumericUpDown12.Value) + 256
        Dim templim1 As Integer = CInt(NumericUpDown13.Value) + 256
        Dim visind0 As Integer = NumericUpDown3.Value * 1000
        Dim sleepallow As Byte = If(CheckBox3.Checked, 1, 0)
        Dim canenabled As Byte = If(CheckBox1.Checked, 1, 0)
        Dim streamallow As Byte = If(CheckBox2.Checked, &HFF, 0)

        ' The packet is 0xFE, command 1 and a count of 29, then 29 data bytes whose positions
        ' match reply indexes 1 to 29 in GetParameters. Two-byte values go low byte first. Every
        ' argument is narrowed to Byte, so each must fit in 0 to 255.
        Return WriteBytes(ConfigCmd.StartByte, ConfigCmd.Set_Get_Parameters, 29,
                          cell, mask, radio, &HFF,
                          threshold0 And &HFF, threshold0 >> 8,
                          threshold1 And &HFF, threshold1 >> 8,
                          sleepallow, NumericUpDown11.Value * 10,
                          voltlimit0 And &HFF, voltlimit0 >> 8,
                          voltlimit1 And &HFF, voltlimit1 >> 8,
                          NumericUpDown7.Value,
                          canenabled,
                          streamallow,
                          NumericUpDown1.Value * 10,
                          candevaddr And &HFF, candevaddr >> 8,
                          (1 << ComboBox2.SelectedIndex) - 1,
                          1 << (ComboBox1.SelectedIndex + 2),
                          pmuintaddr And &HFF, pmuintaddr >> 8,
                          templim0 And &HFF,
                          templim1 And &HFF,
                          visind0 And &HFF, visind0 >> 8,
                          NumericUpDown4.Value)
    End Function

    ' Range check a value and set accordingly.
    Private Sub RangeCheckTrackBar(ByVal Value As Integer, ByVal tb As TrackBar)
        If Value > tb.Maximum Then
            tb.Value = tb.Maximum
        ElseIf Value < tb.Minimum Then
            tb.Value = tb.Minimum
        Else
            tb.Value = Value
        End If
    End Sub

    Private Sub WarningColour(ByVal OutOfRange As Boolean, ByVal labelControl As Control)
        If OutOfRange Then
            labelControl.ForeColor = Color.White
            labelControl.BackColor = Color.Red
        Else
            labelControl.ForeColor = SystemColors.ControlText
            labelControl.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub ResetColours()
        Dim i As Integer

        WarningColour(False, Label50)
        WarningColour(False, Label70)

        i = 1
        For Each objGroupBox As GroupBox In Panel2.Controls.OfType(Of GroupBox)()
            ' Each of the first six GroupBoxes must contain a TrackBar, otherwise FirstOrDefault
            ' returns Nothing and this line throws.
            objGroupBox.Controls.OfType(Of TrackBar).FirstOrDefault.BackColor = SystemColors.Control
            i += 1
            If i > 6 Then
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Polls three replies: status (command 3), active cell count (command 4) and measurements
    ''' (command 2). Returning False stops the timer.
    ''' </summary>
    Private Function GetMeasuredValues() As Boolean
        Dim MinVoltage As Integer = 65535
        Dim MaxVoltage As Integer = 0
        Dim TotalVoltage As Integer = 0
        Dim Mask As Byte = 1
        Dim Response As Byte() = ReadBytes(5, ConfigCmd.StartByte, ConfigCmd.Get_GPIO_Registers, 0)

        ' Check if valid data was returned
        If Response.Length < 5 Then
            ResetColours()
            ' An empty reply returns False and stops polling. A partial one returns True, so
            ' polling continues.
            Return Response.Length > 0
        End If

        ' Check if 6S battery parameters have been read.
        ' When the device initialises the 6S battery parameters,
        ' the first bit of the second value read is set to 1.
        If (Response(1) And 1) <> 1 Then
            ResetColours()
            Panel2.Enabled = False
            ' Return true because it's still communicating with the device, albeit the device not initialised.
            Return True
        End If

        ' Get thresholds for overcharge and overdischarge.
        ' Thresholds for continuity warnings are stored in EEPROM and don't change,
        ' so they don't need to be read repeatedly.
        Dim BalancingFlags As Integer = Response(3)
        ' Bit 0 of byte 4 flags the minimum-voltage label and bit 2 the maximum-voltage label.
        WarningColour(Response(4) And 1, Label50)
        WarningColour(Response(4) And 4, Label70)

        Response = ReadBytes(2, ConfigCmd.StartByte, ConfigCmd.Get_Cell_Count, 0)
        If Response.Length < 2 Then
            Return False
        End If
        ' Only the first six cells are shown even if this count is higher.
        Dim CellCount As Integer = Response(1)

        Response = ReadBytes(19, ConfigCmd.StartByte, ConfigCmd.Get_Measured_Values, 0)
        If Response.Length < 19 Then
            Return False
        End If

        ' Valid data returned.  Update UI.
        Panel2.Enabled = True
        Dim i As Integer = 1

        ' Update the individual cell voltages.
        For Each objGroupBox As GroupBox In Panel2.Controls.OfType(Of GroupBox)()
            If i > CellCount Then
                ' Disable and clear the trackbar for disconnected or non-existent cells.
                objGroupBox.Enabled = False
                objGroupBox.Controls.OfType(Of TrackBar).FirstOrDefault.BackColor = SystemColors.Control
            Else
                ' Enable and update the trackbar for active cells.
                objGroupBox.Enabled = True
                ' Mask advances only for active cells, so BalancingFlags bit n belongs to the
                ' (n+1)-th active cell.
                If BalancingFlags And Mask Then
                    objGroupBox.Controls.OfType(Of TrackBar).FirstOrDefault.BackColor = SystemColors.ControlDark
                Else
                    objGroupBox.Controls.OfType(Of TrackBar).FirstOrDefault.BackColor = SystemColors.Control
                End If
                ' Cell i uses bytes 2i (high) and 2i-1 (low). Cell 3, for example, reads bytes 6
                ' and 5.
                Dim value As Integer = 256 * Response(2 * i) + Response(2 * i - 1)
                objGroupBox.Text = (value / 1000).ToString("0.000V")
                RangeCheckTrackBar(value, objGroupBox.Controls.OfType(Of TrackBar).FirstOrDefault)
                TotalVoltage += value
                MinVoltage = Math.Min(MinVoltage, value)
                MaxVoltage = Math.Max(MaxVoltage, value)
                Mask <<= 1
            End If

            i += 1
            If i > 6 Then
                Exit For
            End If
        Next

        ' Update pack voltage
        GroupBox17.Text = (TotalVoltage / 1000).ToString("00.000V")
        RangeCheckTrackBar(TotalVoltage, TrackBar17)

        ' Update temperature
        Dim Temperature As Integer = Response(17) - ((Response(17) And &H80) << 1)

        ' Readings below -20 are treated as no sensor attached. For example, 0xEB reads as -21.
        If Temperature < -20 Then
            GroupBox18.Text = "No sensor"
            GroupBox18.Enabled = False
        Else
            ' Zero uses the first section and shows "+0C", while -5 shows "-5C".
            GroupBox18.Text = Temperature.ToString("+0C;-#C")
            GroupBox18.Enabled = True
        End If

        RangeCheckTrackBar(Temperature, TrackBar18)

        ' Update min, max, and delta voltages used for continuity checking
        Label50.Text = (MinVoltage / 1000).ToString("0.000 V")
        Label70.Text = (MaxVoltage / 1000).ToString("0.000 V")
        ' With no active cells the minimum stays 65535 and the maximum 0, giving 65.535 V, 0.000 V
        ' and -65535 mV.
        Label56.Text = (MaxVoltage - MinVoltage).ToString("0 mV")

        Return True
    End Function

    ' Update GUI elements on UI Timer
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Disable the timer
        Timer1.Enabled = False

        ' Read data from device and enable the timer if a response was successfully read
        Timer1.Enabled = GetMeasuredValues()

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' ReadSerialNumberToolStripMenuItem.Enabled is set together with the timer in
        ' SetUIEnables, so it stands for a connection with compatible firmware.
        Timer1.Enabled = (TabControl1.SelectedIndex = 2) And ReadSerialNumberToolStripMenuItem.Enabled
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Dim Parameters As New BatteryBalancerParameters()
        Dim i As Integer

        OpenFileDialog1.DefaultExt = "xml"
        OpenFileDialog1.FileName = FileName
        OpenFileDialog1.Filter = "Battery Balancer parameter files (*.xml)|*.xml|All files (*.*)|*.*"
        OpenFileDialog1.Title = "Open Battery Balancer parameter file"

        If (OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            'Get data from XML file
            Dim reader As New XmlSerializer(Parameters.GetType)

            Try
                Using file As New System.IO.StreamReader(OpenFileDialog1.FileName)
                    Parameters = CType(reader.Deserialize(file), BatteryBalancerParameters)
                End Using

            Catch ex As InvalidOperationException
                MessageBox.Show("Invalid file format.", "Error reading XML file", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Return
            End Try

            ' Check if the file is compatible with this software.
            If Parameters.VersionControl.FirmwareName <> FirmwareName Then
                MessageBox.Show("Incorrect target device.", "Error reading XML file", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            ElseIf Parameters.VersionControl.ConfigVersion > 3 Then
                MessageBox.Show("The format of this file is newer than this software.  Some parameters may not have been read." & vbNewLine & vbNewLine & _
                                "Check that this is the latest version of the configuration software.", "Problem reading XML file", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ElseIf Parameters.VersionControl.ConfigVersion < 3 Then
                MessageBox.Show("The format of this file is older than this software.  Some parameters may not have been read." & vbNewLine & vbNewLine & _
                                "Saving this parameter file will update it to the current version.", "Problem reading XML file", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

            ' Read parameters from the file and write them to the GUI objects
            i = 0
            For Each r As RadioButton In GroupBox1.Controls.OfType(Of RadioButton)()
                ' When CellCount is Nothing no cell-count button changes. The list order must
                ' match the radio button order.
                If (Parameters.NumberOfCells.CellCount IsNot Nothing AndAlso Parameters.NumberOfCells.CellCount(i).Value) Then
                    r.Checked = True
                    Exit For
                End If
                i += 1
            Next

            i = 0
            For Each r As RadioButton In GroupBox4.Controls.OfType(Of RadioButton)()
                If Parameters.BalancingControl.ControlOptions(i).Value Then
                    r.Checked = True
                    Exit For
                End If
                i += 1
            Next

            ' File values are not clamped, so each must lie within its control's range.
            NumericUpDown2.Value = Parameters.BalancingControl.Thresholds(0).Value
            NumericUpDown8.Value = Parameters.BalancingControl.Thresholds(1).Value
            CheckBox3.Checked = Parameters.BalancingControl.AllowSleep
            NumericUpDown11.Value = Parameters.BalancingControl.TimeAwake

            NumericUpDown5.Value = Parameters.CellVoltageLimits.VoltageLimits(0).Value
            NumericUpDown6.Value = Parameters.CellVoltageLimits.VoltageLimits(1).Value
            NumericUpDown7.Value = Parameters.CellVoltageLimits.VoltageLimits(2).Value

            CheckBox1.Checked = Parameters.CANInterface.Enabled
            ' The file stores the combo index, not the device bit-rate code.
            ComboBox2.SelectedIndex = Parameters.CANInterface.BitRate
            NumericUpDown9.Value = Parameters.CANInterface.Address
            CheckBox2.Checked = Parameters.CANInterface.PacketStreaming
            NumericUpDown1.Value = Parameters.CANInterface.PacketPeriod

            ComboBox1.SelectedIndex = Parameters.PMUIntegration.InstalledSide
            NumericUpDown10.Value = Parameters.PMUIntegration.Address
            NumericUpDown12.Value = Parameters.PMUIntegration.TemperatureLimits(0).Value
            NumericUpDown13.Value = Parameters.PMUIntegration.TemperatureLimits(1).Value

            NumericUpDown3.Value = Parameters.VisualIndicators.Thresholds(0).Value
            NumericUpDown4.Value = Parameters.VisualIndicators.Thresholds(1).Value

            ' Set only after a successful load, so a failed open keeps the previous file name and
            ' title.
            FileName = OpenFileDialog1.FileName
            Text = "6S Battery Balancer Configuration Utility - " + System.IO.Path.GetFileName(FileName)
            UnsavedParameters = False
            ToolStripStatusLabel1.Text = FileName & " opened."

        End If
    End Sub

    Private Sub SaveBatteryBalancerParameters()
        ' Write data to the file
        Dim group0 As New Group0(FirmwareName, 3)
        Dim group1 As New Group1(RadioButton6.Checked, RadioButton7.Checked, RadioButton8.Checked)
        Dim group4 As New Group4(RadioButton1.Checked, RadioButton2.Checked, RadioButton3.Checked, RadioButton4.Checked, RadioButton5.Checked, NumericUpDown2.Value, NumericUpDown8.Value, CheckBox3.Checked, NumericUpDown11.Value)
        Dim group5 As New Group5(NumericUpDown5.Value, NumericUpDown6.Value, NumericUpDown7.Value)
        Dim group6 As New Group6(CheckBox1.Checked, ComboBox2.SelectedIndex, NumericUpDown9.Value, CheckBox2.Checked, NumericUpDown1.Value)
        Dim group7 As New Group7(ComboBox1.SelectedIndex, NumericUpDown10.Value, NumericUpDown12.Value, NumericUpDown13.Value)
        Dim group8 As New Group8(NumericUpDown3.Value, NumericUpDown4.Value)
        Dim Parameters As New BatteryBalancerParameters(group0, group1, group4, group5, group6, group7, group8)

        Dim writer As New XmlSerializer(Parameters.GetType)
        Dim xmlSettings As New XmlWriterSettings()
        xmlSettings.NewLineHandling = NewLineHandling.Entitize

        Try
            Dim file As New System.IO.StreamWriter(FileName)
            Dim xmlWriter As XmlWriter = XmlWriter.Create(file, xmlSettings)
            writer.Serialize(xmlWriter, Parameters)
            file.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return
        End Try

        ' Reached only if writing did not throw. FormClosing relies on this flag staying True
        ' after a failed or cancelled save.
        UnsavedParameters = False
        ToolStripStatusLabel1.Text = "Battery Balancer parameters saved to " & FileName
    End Sub

    Private Sub Save()

        ' A nonzero length counts as True, and an empty FileName means no file has been chosen
        ' yet.
        If FileName.Length Then
            ' Save to the same file
            SaveBatteryBalancerParameters()
        Else
            ' There's no existing/specified file.  Call SaveAs() to specify one.
            SaveAs()
        End If
    End Sub

    Private Sub SaveAs()
        SaveFileDialog1.DefaultExt = "xml"
        SaveFileDialog1.FileName = FileName
        SaveFileDialog1.Filter = "Battery Balancer parameter files (*.xml)|*.xml|All files (*.*)|*.*"
        SaveFileDialog1.Title = "Save Battery Balancer parameters"

        If (SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            ' FileName is set before saving because SaveBatteryBalancerParameters writes to the
            ' shared FileName.
            FileName = SaveFileDialog1.FileName

            SaveBatteryBalancerParameters()

            ' Change the window title according to the file saved.
            Text = "6S Battery Balancer Configuration Utility - " + System.IO.Path.GetFileName(FileName)
        End If
    End Sub

End Class
