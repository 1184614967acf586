Imports System.IO
Imports WindowsApplication1

''' <summary>
''' Tests the Device menu against the balancer script. It covers the serial number, the 29-byte
''' parameter block behind the Configure tab, and firmware updates from generated Intel HEX files.
''' The parameter tests load or read back the block through Exchange, which opens Port itself, so
''' the form must not hold the port at that moment. The firmware tests have the script write what it
''' receives to Image and then compare that file with the bytes put into the hex file.
''' </summary>
Public Class DeviceTests

    <Fact>
    Public Sub ReadSerialNumberShowsItAsHex()
        WithBalancer("--serial 00A1B2C3D4E5F60718293A4B",
            Sub(form)
                ClickPort(form)
                ' OK dismisses the box, whose caption and text together make "Serial Number: ...".
                Dim shown = Answer(Sub() form.ReadSerialNumberToolStripMenuItem.PerformClick(), DialogResult.OK)
                Assert.Equal("Serial Number: 00A1B2C3D4E5F60718293A4B", Assert.Single(shown))
                Assert.Equal("Serial number read successfully.", form.ToolStripStatusLabel1.Text)
            End Sub)
    End Sub

    ' The device's block, index 1 to 29: 4 cells, "On when analog voltage exceeds", 13.6 V, 31.5 V,
    ' no sleep, 0.5 s, 4.40 V, 3.20 V, 5 mV, CAN on, streaming, 25.5 s, address 65535, code 7,
    ' B-side, PMU 300, -20 C, 65 C, 26.4 V, 200 mV.
    Private Shared ReadOnly Block As Byte() = {4, &HF, 8, &HFF, &H20, &H35, &HC, &H7B, 0, 5, &H30, &H11, &H80, &HC, 5, 1,
                                               &HFF, 255, &HFF, &HFF, 7, 8, &H2C, 1, &HEC, 65, &H20, &H67, 200}

    <Fact>
    Public Sub ReadAllParametersFillsConfigureTabFromTheBlock()
        WithBalancer("",
            Sub(form)
                ' Before the form connects, 0xFE, 1 and then count 29 followed by Block preloads
                ' the script, so the form's read returns these values; count 0 awaits no reply
                ' bytes.
                Exchange(0, New Byte() {&HFE, 1, 29}.Concat(Block).ToArray())
                ClickPort(form)
                Assert.Empty(Answer(Sub() form.ReadAllParametersToolStripMenuItem.PerformClick()))
                Assert.Equal("All parameters read from device.", form.ToolStripStatusLabel1.Text)
                Assert.True(form.RadioButton8.Checked)
                Assert.True(form.RadioButton4.Checked)
                ' Expected values follow Block's order, which maps each control to its slot:
                ' NumericUpDown2 takes 13.6 V, NumericUpDown8 takes 31.5 V, and so on until
                ' NumericUpDown4 takes 200 mV.
                Assert.Equal({13.6D, 31.5D, 0.5D, 4.4D, 3.2D, 5D, 25.5D, 65535D, 300D, -20D, 65D, 26.4D, 200D},
                             {form.NumericUpDown2.Value, form.NumericUpDown8.Value, form.NumericUpDown11.Value, form.NumericUpDown5.Value,
                              form.NumericUpDown6.Value, form.NumericUpDown7.Value, form.NumericUpDown1.Value, form.NumericUpDown9.Value,
                              form.NumericUpDown10.Value, form.NumericUpDown12.Value, form.NumericUpDown13.Value, form.NumericUpDown3.Value,
                              form.NumericUpDown4.Value})
                ' CheckBox3 off matches "no sleep", even though its field above still reads 0.5.
                Assert.False(form.CheckBox3.Checked)
                Assert.True(form.CheckBox1.Checked)
                Assert.True(form.CheckBox2.Checked)
                Assert.Equal(3, form.ComboBox2.SelectedIndex)
                Assert.Equal(1, form.ComboBox1.SelectedIndex)
            End Sub)
    End Sub

    <Fact>
    Public Sub WriteAllParametersSendsConfigureTabAsTheBlock()
        WithBalancer("",
            Sub(form)
                ClickPort(form)
                ' Each control is set to the value Block holds, so a correct write sends exactly
                ' Block.
                form.RadioButton8.Checked = True
                form.RadioButton4.Checked = True
                form.NumericUpDown2.Value = 13.6D
                form.NumericUpDown8.Value = 31.5D
                form.CheckBox3.Checked = False
                form.NumericUpDown11.Value = 0.5D
                form.NumericUpDown5.Value = 4.4D
                form.NumericUpDown6.Value = 3.2D
                form.NumericUpDown7.Value = 5
                form.CheckBox1.Checked = True
                form.CheckBox2.Checked = True
                form.NumericUpDown1.Value = 25.5D
                form.NumericUpDown9.Value = 65535
                form.ComboBox2.SelectedIndex = 3
                form.ComboBox1.SelectedIndex = 1
                form.NumericUpDown10.Value = 300
                form.NumericUpDown12.Value = -20
                form.NumericUpDown13.Value = 65
                form.NumericUpDown3.Value = 26.4D
                form.NumericUpDown4.Value = 200
                Assert.Empty(Answer(Sub() form.WriteAllParametersToolStripMenuItem.PerformClick()))
                Assert.Equal("All parameters written to device.", form.ToolStripStatusLabel1.Text)
                ' The second click disconnects the form, which frees Port for Exchange.
                ClickPort(form)
                ' Request 0xFE, 1, 0 reads 30 bytes back: a leading 0xFE, then the 29 bytes the
                ' write stored.
                Assert.Equal(New Byte() {&HFE}.Concat(Block), Exchange(30, &HFE, 1, 0))
            End Sub)
    End Sub

    ' An Intel HEX file of firmware whose data, from address 1024 on, holds description.
    Private Shared Function HexFile(description As String, data As List(Of Byte)) As String
        ' The caller's list gets every payload byte for later comparison: 64 bytes counting 0 to
        ' 63, the description plus a NUL, then 100 bytes from 255 down to 156. The 46-character
        ' v3.08 description gives 211 bytes.
        data.AddRange(Enumerable.Range(0, 64).Select(Function(i) CByte(i)))
        data.AddRange(Text.Encoding.ASCII.GetBytes(description & vbNullChar))
        data.AddRange(Enumerable.Range(0, 100).Select(Function(i) CByte(255 - i)))
        Dim lines As New List(Of String)
        ' Each data record packs up to 16 bytes: the count, the high and low bytes of 1024 +
        ' start, type 0, then the data. The first record begins 10 04 00 00, and 211 bytes end
        ' with a 3-byte record.
        For start = 0 To data.Count - 1 Step 16
            Dim record = {CByte(Math.Min(16, data.Count - start)), CByte((1024 + start) >> 8), CByte((1024 + start) And &HFF), CByte(0)}.
                Concat(data.Skip(start).Take(16)).ToList()
            ' Mod binds before the minus, so this is 256 - (sum Mod 256), in 1..256; the outer Mod
            ' turns 256, which comes from a sum divisible by 256, into 0.
            record.Add(CByte((256 - record.Sum(Function(b) CInt(b)) Mod 256) Mod 256))
            lines.Add(":" & String.Concat(record.Select(Function(b) b.ToString("X2"))))
        Next
        lines.Add(":00000001FF")
        Dim file = Path.Combine(Scratch, "firmware.hex")
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    ''' <summary>
    ''' Passed to the script as --image; this is the file where the script leaves the image it
    ''' receives.
    ''' </summary>
    Private Shared ReadOnly Image As String = Path.Combine(Scratch, "image.bin")

    <Fact>
    Public Sub UpdateFirmwareSendsTheHexFileByXmodem()
        Dim data As New List(Of Byte)
        Dim file = HexFile("Telvedor Engineering 6S Battery Balancer v3.08", data)
        WithBalancer("--image " & Image,
            Sub(form)
                ClickPort(form)
                ' The path answers the open dialog, and Yes accepts the box that quotes the
                ' description.
                Dim shown = Answer(Sub() form.UpdateFirmwareToolStripMenuItem.PerformClick(), file, DialogResult.Yes)
                Assert.Equal("Open hex file", shown(0))
                Assert.StartsWith("Firmware Update: This file contains the following description:" & vbCrLf & vbCrLf & "Telvedor Engineering 6S Battery Balancer v3.08", shown(1))
                Assert.Equal("Firmware updated.", form.ToolStripStatusLabel1.Text)
            End Sub)
        ' The file is read only after the script has stopped: 211 data bytes, then 45 bytes of
        ' 0xFF that fill it to 256.
        Dim received = IO.File.ReadAllBytes(Image)
        Assert.Equal(256, received.Length)
        Assert.Equal(data, received.Take(data.Count))
        Assert.All(received.Skip(data.Count), Sub(b) Assert.Equal(&HFF, b))
    End Sub

    <Theory>
    <InlineData(False, "Telvedor Engineering 6S Battery Balancer v3.08", "File Error: Hex file corrupt.")>
    <InlineData(True, "Telvedor Engineering 4S Charger v1.00", "File Error: This file contains the following description:" & vbCrLf & vbCrLf & "Telvedor Engineering 4S Charger v1.00" & vbCrLf & "Wrong hex file for this device.")>
    Public Sub UpdateFirmwareRejectsACorruptOrForeignHexFile(checksumsGood As Boolean, description As String, message As String)
        Dim file = HexFile(description, New List(Of Byte))
        ' ":10040000" becoming ":10040001" changes the first record's type byte but not its
        ' checksum.
        If Not checksumsGood Then IO.File.WriteAllText(file, IO.File.ReadAllText(file).Replace(":10040000", ":10040001"))
        ' Deleting any earlier image lets the last assert prove that nothing was sent.
        IO.File.Delete(Image)
        WithBalancer("--image " & Image,
            Sub(form)
                ClickPort(form)
                Assert.Equal({"Open hex file", message}, Answer(Sub() form.UpdateFirmwareToolStripMenuItem.PerformClick(), file, DialogResult.OK))
                Assert.StartsWith("Connected on", form.ToolStripStatusLabel1.Text)
            End Sub)
        Assert.False(IO.File.Exists(Image))
    End Sub

End Class
