' Handles the menu and control events of a form that configures a battery balancer over a serial
' port and updates its firmware. A firmware update goes from UpdateFirmware, which loads an Intel
' hex file into a 64 KB image, checks each line's checksum and the embedded description, and sends
' a reset command, to XmodemSend, which streams the image to the bootloader in 128-byte CRC
' blocks. Serial work runs on the UI thread with busy-wait timeouts, with Timer1 switched off
' while it runs. Every parameter control's change handler sets the shared UnsavedParameters flag,
' and two pairs of NumericUpDowns push each other to keep a minimum gap. Option Compare Text makes
' default string comparisons case-insensitive, so the hex searches below ask for binary comparison
' explicitly.
Option Compare Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The description string found in a hex image must begin with this text, or the update is
    ''' refused.
    ''' </summary>
    Private Const FirmwareName As String = "Telvedor Engineering 6S Battery Balancer"

    ''' <summary>
    ''' Shared, so one flag serves every instance of the form; each change handler sets it, and so
    ''' does reading all parameters.
    ''' </summary>
    Private Shared UnsavedParameters As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach to these controls; assigning a new
    ''' object to a field moves its handlers to that object.
    ''' </summary>
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ReadSerialNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' The menu handlers here only delegate to Save, SaveAs, Close and ScanSerialPorts.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        Save()
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        SaveAs()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub ScanSerialPortsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanSerialPortsToolStripMenuItem.Click
        ScanSerialPorts()
    End Sub

    ''' <summary>
    ''' Returns False after showing a message on any timeout or retry limit, and True only once the
    ''' EOT is acknowledged. Blocks cover Data from 1024 in steps of 128, so Data must reach at
    ''' least to the end of the block holding LastAddress; the 64 KB image from UpdateFirmware does,
    ''' because 1024 is a multiple of 128 and the last block ends at &amp;HFFFF.
    ''' </summary>
    Private Function XmodemSend(ByVal Data As Byte(), ByVal LastAddress As Integer) As Boolean

        Dim TimeStarted As DateTime
        Dim N As Integer
        Dim CRC As Integer
        Dim B As Integer
        Dim Bit As Byte
        Dim Tries As Integer
        Dim Block(132) As Byte                                      ' SOH, block number,complement,128 bytes of data,CRC x 2 = 133 bytes

        ' Waits up to 1.5 s for the bootloader's "C". OrElse means ReadByte runs only when a byte
        ' is waiting, and any other byte that arrives is read and dropped.
        TimeStarted = Now
        Do
            If Now.Subtract(TimeStarted) > TimeSpan.FromMilliseconds(1500) Then
                MessageBox.Show("Could not establish connection with Battery Balancer." + vbCrLf + vbCrLf + _
                                "Make sure that a Battery Balancer is connected to " + SerialPort1.PortName + ", and that it is turned on.", _
                                "Communications Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Loop While SerialPort1.BytesToRead <= 0 OrElse SerialPort1.ReadByte <> Xmodem.C      ' "C" - bootloader waiting for Xmodem download

        Block(0) = Xmodem.SOH                                       ' SOH - start of 128 byte block
        ' Starts at 0 because the number is incremented before each block is sent, so the first
        ' block goes out as block 1.
        Block(1) = 0                                                ' block number
        ' Addresses below 1024 are never sent. The final block is filled from whatever Data holds
        ' past LastAddress, and in UpdateFirmware unwritten addresses hold &HFF.
        N = 1024                                                    ' start of data to transmit in block - last block needs padding with &HFF up to next 128 byte boundary
        Do
            ' N is the start of the block about to be sent, so N=1024 gives 9. This matches the
            ' Maximum set in UpdateFirmware: for LastAddress 1500 the Maximum is 12, and the
            ' blocks at 1024, 1152, 1280 and 1408 show 9 to 12.
            ToolStripProgressBar1.Value = (N >> 7) + 1              ' simple progress bar
            ' CRC-16 with polynomial &H1021 and initial value 0, processed most significant bit
            ' first, as Xmodem-CRC expects.
            CRC = 0
            For B = 3 To 130
                Block(B) = Data(N)
                N += 1
                CRC = CRC Xor (CInt(Block(B)) << 8)                 ' calculate CRC
                For Bit = 0 To 7
                    ' Only the shift that XORs in the polynomial needs the 16-bit mask. When bit
                    ' 15 is clear, a left shift stays within &HFFFE.
                    If CRC And &H8000 Then
                        CRC = (CRC << 1) Xor &H1021
                        CRC = CRC And &HFFFF
                    Else
                        CRC = CRC << 1
                    End If
                Next
            Next
            ' The explicit wrap from 255 back to 0 keeps the Byte within range, and block numbers
            ' continue 254, 255, 0, 1 across long images.
            If Block(1) = &HFF Then                                 ' calculate complement of block number
                Block(1) = 0
            Else
                Block(1) += 1
            End If
            ' Not on a Byte gives its bitwise complement, so block 1 is sent with &HFE.
            Block(2) = Not Block(1)
            Block(131) = (CRC >> 8) And &HFF                        ' CRC high byte
            Block(132) = CRC And &HFF                               ' CRC low byte
            Tries = 0                                               ' clear retransmission count for this block
            ' Any reply byte other than ACK, such as NAK, resends the same block, up to 10 sends.
            ' A silence of 100 ms aborts the whole transfer instead of retrying.
            Do
                Tries += 1                                          ' increment retransmission count for this block
                If Tries > 10 Then
                    MessageBox.Show("Xmodem block retransmission limit exceeded." + vbCrLf + vbCrLf +
                        "Firmware update aborted.", "Communications Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
                ' Drops stale input, so the byte read afterwards is the reply to this send.
                SerialPort1.DiscardInBuffer()                       ' will not flush output buffer until after this routine exits
                SerialPort1.Write(Block, 0, 133)
                TimeStarted = Now                                   ' start timing for block acknowledge from bootloader
                Do
                    If Now.Subtract(TimeStarted) > TimeSpan.FromMilliseconds(100) Then
                        MessageBox.Show("Xmodem block acknowledge not received." + vbCrLf + vbCrLf + _
                                        "Firmware update aborted.", "Communications Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                Loop While SerialPort1.BytesToRead <= 0
            Loop Until SerialPort1.ReadByte = Xmodem.ACK
        Loop While N <= LastAddress                                 ' last block written is ROMhigh

        ' Block(0) is reused as a one-byte EOT packet. It is sent at most twice, and each attempt
        ' waits 100 ms for a reply.
        Block(0) = Xmodem.EOT                                       ' EOT - end of file
        Tries = 0
        Do
            Tries += 1
            If Tries > 2 Then
                MessageBox.Show("Xmodem EOT retransmission limit exceeded." & vbCrLf & vbCrLf & _
                    "Firmware update aborted.", "Communications Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            SerialPort1.DiscardInBuffer()                           ' will not flush output buffer until after this routine exits
            SerialPort1.Write(Block, 0, 1)                          ' send EOT
            TimeStarted = Now                                       ' start timing for EOT acknowledge from bootloader
            Do
                If Now.Subtract(TimeStarted) > TimeSpan.FromMilliseconds(100) Then
                    MessageBox.Show("Xmodem EOT acknowledge not received." & vbCrLf & vbCrLf & _
                        "Firmware update aborted.", "Communications Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            Loop While SerialPort1.BytesToRead <= 0
        Loop Until SerialPort1.ReadByte() = Xmodem.ACK

        Return True

    End Function

    ''' <summary>
    ''' Only bytes from data records reach the image. If the user declines any prompt or a check
    ''' fails, nothing is written to the port.
    ''' </summary>
    Private Sub UpdateFirmware(sender As System.Object, e As System.EventArgs) Handles UpdateFirmwareToolStripMenuItem.Click

        ' This covers the full 16-bit address space. Addresses not written by the file stay &HFF, as in erased flash.
        Dim Data() As Byte = Enumerable.Repeat(CByte(&HFF), &H10000).ToArray()
        Dim HexFileString As String
        Dim AddressROMhigh As Integer
        Dim Line As String
        Dim Length As Byte
        Dim B As Integer
        Dim HexSum As Integer
        Dim FirmwareDescriptionStart As Integer
        Dim FirmwareDescriptionEnd As Integer
        Dim FirmwareDescription As String

        OpenFileDialog1.DefaultExt = "hex"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Hex files (*.hex)|*.hex|All files (*.*)|*.*"
        OpenFileDialog1.Title = "Open hex file"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' After the loop this holds one past the last byte of the last data record in file
            ' order, which is not necessarily the highest address.
            AddressROMhigh = 0
            Try
                For Each Line In System.IO.File.ReadAllLines(OpenFileDialog1.FileName)
                    HexSum = 0
                    ' Starting at 2 skips the ':' and sums every byte pair, checksum included. For
                    ' ":0100000001FE" the sum is 1+0+0+0+1+&HFE = &H100, whose low byte is 0. An
                    ' empty line sums to 0 and matches no record type below.
                    For B = 2 To Line.Length Step 2                                     ' calculate hex sum for this line of the file
                        HexSum += CInt("&H" + Mid(Line, B, 2))
                    Next
                    ' A nonzero masked sum converts to True.
                    If HexSum And &HFF Then                                             ' if hex line is corrupt, then hex sum modulo 256 is not zero
                        MessageBox.Show("Hex file corrupt.", "File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    ' Types other than 00 and 01, including extended address records, are ignored,
                    ' so only each record's 16-bit address field places its data.
                    Select Case Mid(Line, 8, 2)                                         ' record type
                        Case "01"                                                       ' end of file record type
                            Exit For
                        Case "00"                                                       ' ordinary data record type
                            ' The byte count sits at characters 2-3 and the address at 4-7. Data
                            ' byte B starts at character 2*B+8, so B=1 reads characters 10-11.
                            Length = CByte("&H" + Mid(Line, 2, 2))
                            AddressROMhigh = CInt("&H" + Mid(Line, 4, 4))
                            For B = 1 To Length                                         ' data bytes start after start address of hex line
                                ' A record running past &HFFFF indexes outside Data, and the
                                ' general handler below reports that exception.
                                Data(AddressROMhigh) = CByte("&H" + Mid(Line, 2 * B + 8, 2))
                                AddressROMhigh += 1
                            Next
                    End Select
                Next
                ' Now the address of the last byte written, which is the LastAddress handed to
                ' XmodemSend and the base for the progress bar.
                AddressROMhigh -= 1                                                     ' last hex data written to ROM
            Catch ex As InvalidCastException
                MessageBox.Show("Invalid file format.", "File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
            ' The whole image is decoded so the description can be found as text. Positions below
            ' are indexes into this string and are used only to cut the description out of it.
            HexFileString = System.Text.Encoding.UTF8.GetString(Data)
            ' Binary comparison overrides Option Compare Text, so the match is case-sensitive.
            ' InStr returns a 1-based position, or 0 when the text is absent.
            FirmwareDescriptionStart = InStr(HexFileString, "Telvedor Engineering", CompareMethod.Binary)
            ' The description ends at the first NUL after its start, and the Mid length excludes
            ' the NUL. A start of 100 with a NUL at 130 gives 30 characters.
            FirmwareDescriptionEnd = InStr(FirmwareDescriptionStart + 1, HexFileString, vbNullChar, CompareMethod.Binary)
            If FirmwareDescriptionStart = 0 OrElse FirmwareDescriptionEnd = 0 Then
                MessageBox.Show("Wrong hex file for this device.", "File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            FirmwareDescription = Mid(HexFileString, FirmwareDescriptionStart, FirmwareDescriptionEnd - FirmwareDescriptionStart)
            ' String.StartsWith is case-sensitive whatever Option Compare says.
            If Not FirmwareDescription.StartsWith(FirmwareName) Then
                MessageBox.Show("This file contains the following description:" + vbCrLf + vbCrLf + FirmwareDescription + vbCrLf + _
                                "Wrong hex file for this device.", _
                                "File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If MessageBox.Show("This file contains the following description:" + vbCrLf + vbCrLf + FirmwareDescription + vbCrLf + _
                               "Update firmware using this file?", "Firmware Update", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) _
                               = Windows.Forms.DialogResult.Yes Then
                ToolStripStatusLabel1.Visible = False
                ToolStripProgressBar1.Value = 0
                ' Computed the same way as the Value in XmodemSend, so the final block fills the
                ' bar.
                ToolStripProgressBar1.Maximum = (AddressROMhigh >> 7) + 1
                ToolStripProgressBar1.Visible = True
                ' Timer1 is not re-enabled anywhere in this method, and SetUIEnables(True) runs
                ' only after a successful transfer.
                Timer1.Enabled = False
                Try
                    ' After this three-byte command XmodemSend waits up to 1.5 s for the
                    ' bootloader's "C".
                    Dim Command() As Byte = {ConfigCmd.StartByte, ConfigCmd.Reset, 0}          ' enter bootloader
                    SerialPort1.Write(Command, 0, Command.Length)
                    If XmodemSend(Data, AddressROMhigh) Then
                        SetUIEnables(True)
                        ToolStripStatusLabel1.Text = "Firmware updated."
                    Else
                        ToolStripStatusLabel1.Text = "Firmware update unsuccessful - please try again."
                    End If
                Catch ex As Exception
                    InvalidSerialPort()
                End Try
                ToolStripProgressBar1.Visible = False
                ToolStripStatusLabel1.Visible = True
            End If
        End If
    End Sub

    Private Function GetSerialNumber() As String

        Dim Data() As Byte
        Dim SerialNumber As String
        Dim B As Integer

        ' Element 0 is the start byte. The rest become two uppercase hex digits each, zero-padded,
        ' so 5 gives "05" and &HAB gives "AB".
        Data = ReadBytes(13, ConfigCmd.StartByte, ConfigCmd.Get_Serial_Number, 0)          ' 13 bytes = start byte + 12 bytes of serial number
        SerialNumber = ""
        ' When Data holds only element 0, or is empty, the loop does not run and the result is "",
        ' which the caller treats as no serial number.
        For B = 1 To Data.GetUpperBound(0)
            SerialNumber += Microsoft.VisualBasic.Right("0" + Hex(Data(B)), 2)
        Next
        GetSerialNumber = SerialNumber

    End Function

    Private Sub ReadSerialNumberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadSerialNumberToolStripMenuItem.Click

        Dim SerialNumber As String

        SerialNumber = GetSerialNumber()
        ' A nonzero Length converts to True, so an empty result shows nothing.
        If SerialNumber.Length Then
            ToolStripStatusLabel1.Text = "Serial number read successfully."
            MessageBox.Show(SerialNumber, "Serial Number", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub ReadAllParametersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadAllParametersToolStripMenuItem.Click

        Timer1.Enabled = False
        If GetParameters() Then
            ToolStripStatusLabel1.Text = "All parameters read from device."
        End If
        ' The timer is switched back on only when the third tab is selected and the serial-number
        ' menu item is enabled.
        Timer1.Enabled = TabControl1.SelectedIndex = 2 And ReadSerialNumberToolStripMenuItem.Enabled
        ' Set whether or not GetParameters succeeded.
        UnsavedParameters = True

    End Sub

    Private Sub WriteAllParametersToolStripMenuItem_Click(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles WriteAllParametersToolStripMenuItem.Click

        Timer1.Enabled = False
        If SetParameters() Then
            ToolStripStatusLabel1.Text = "All parameters written to device."
        End If
        ' Writing to the device leaves UnsavedParameters as it was.
        Timer1.Enabled = TabControl1.SelectedIndex = 2 And ReadSerialNumberToolStripMenuItem.Enabled

    End Sub

    Private Sub NumericUpDown4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown4.ValueChanged

        ' Keeps NumericUpDown7 at least 10 below NumericUpDown4. If 4 is set to 50 while 7 holds
        ' 45, 7 becomes 40. 7's own handler then finds 50 >= 40+10 and changes nothing, so the
        ' pair does not loop. The adjusted value must lie within 7's Minimum and Maximum, or
        ' NumericUpDown throws.
        If NumericUpDown7.Value > (NumericUpDown4.Value - 10) Then
            NumericUpDown7.Value = NumericUpDown4.Value - 10
        End If
        UnsavedParameters = True

    End Sub

    Private Sub NumericUpDown5_ValueChanged(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) Handles NumericUpDown5.ValueChanged

        ' The required gap between 5 and 6 is NumericUpDown7.Maximum / 1000, a Decimal. A Maximum
        ' of 200 gives a gap of 0.2, so setting 5 to 4.0 caps 6 at 3.8.
        If NumericUpDown6.Value > (NumericUpDown5.Value - (NumericUpDown7.Maximum / 1000)) Then
            NumericUpDown6.Value = NumericUpDown5.Value - (NumericUpDown7.Maximum / 1000)
        End If
        UnsavedParameters = True

    End Sub

    Private Sub NumericUpDown6_ValueChanged(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) Handles NumericUpDown6.ValueChanged

        ' Mirror of the NumericUpDown5 rule. Raising 6 pushes 5 up to keep the same gap.
        If NumericUpDown5.Value < (NumericUpDown6.Value + (NumericUpDown7.Maximum / 1000)) Then
            NumericUpDown5.Value = NumericUpDown6.Value + (NumericUpDown7.Maximum / 1000)
        End If
        UnsavedParameters = True

    End Sub

    Private Sub NumericUpDown7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown7.ValueChanged

        If NumericUpDown4.Value < (NumericUpDown7.Value + 10) Then
            NumericUpDown4.Value = NumericUpDown7.Value + 10
        End If
        UnsavedParameters = True

    End Sub

    Private Sub NumericUpDown_ValueChanged(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) Handles NumericUpDown9.ValueChanged, NumericUpDown10.ValueChanged, NumericUpDown11.ValueChanged, NumericUpDown13.ValueChanged, NumericUpDown12.ValueChanged
        UnsavedParameters = True

    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged

        ' CheckedChanged fires on both checking and unchecking, so GroupBox7 follows
        ' RadioButton5's state either way.
        GroupBox7.Enabled = RadioButton5.Checked
        UnsavedParameters = True

    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged, RadioButton7.CheckedChanged, RadioButton6.CheckedChanged

        UnsavedParameters = True

    End Sub

    Private Sub RadioButton_CheckedChanged(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, RadioButton4.CheckedChanged
        UnsavedParameters = True

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

        UnsavedParameters = True

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

        ' The label, spin box and label tied to CheckBox2 are enabled only while it is checked.
        ' CheckBox3 below does the same for its own three controls.
        Label23.Enabled = CheckBox2.Checked
        NumericUpDown1.Enabled = CheckBox2.Checked
        Label27.Enabled = CheckBox2.Checked
        UnsavedParameters = True

    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged

        Label118.Enabled = CheckBox3.Checked
        NumericUpDown11.Enabled = CheckBox3.Checked
        Label108.Enabled = CheckBox3.Checked
        UnsavedParameters = True

    End Sub

    Private Sub ComboBox_SelectedIndexChanged(ByVal sender As System.Object, _
                                                ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged
        UnsavedParameters = True

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components holds the designer-created components. It is disposed only on an explicit
            ' Dispose, and the base class is disposed even if that throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
