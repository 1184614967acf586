Imports System.IO
Imports System.Xml.Serialization
Imports WindowsApplication1

''' <summary>
''' Tests the File menu. Save As and Save write the Configure tab to an XML file, which Saved reads
''' back with XmlSerializer. Open loads such a file into a fresh form, and it rejects or warns about
''' foreign or differently versioned files. Exit asks about unsaved edits. Every test shares one
''' file in Scratch, which SaveAs deletes and recreates.
''' </summary>
Public Class FileTests

    Private Shared ReadOnly File As String = Path.Combine(Scratch, "parameters.xml")

    Private Shared Function Saved() As Form1.BatteryBalancerParameters
        Using reader As New StreamReader(File)
            Return CType(New XmlSerializer(GetType(Form1.BatteryBalancerParameters)).Deserialize(reader), Form1.BatteryBalancerParameters)
        End Using
    End Function

    Private Shared Sub SaveAs(form As Form1)
        ' Without the old file, the save dialog raises no overwrite question, so exactly one
        ' window is expected.
        IO.File.Delete(File)
        Assert.Equal({"Save Battery Balancer parameters"}, Answer(Sub() form.SaveAsToolStripMenuItem.PerformClick(), File))
    End Sub

    <Fact>
    Public Sub SaveAsWritesConfigureTabToXmlAndSaveRewritesIt()
        WithForm(
            Sub(form)
                form.NumericUpDown2.Value = 20.5D
                form.RadioButton7.Checked = True
                SaveAs(form)
                Assert.Equal("6S Battery Balancer Configuration Utility - parameters.xml", form.Text)
                Assert.Equal("Battery Balancer parameters saved to " & File, form.ToolStripStatusLabel1.Text)
                Dim parameters = Saved()
                Assert.Equal("Telvedor Engineering 6S Battery Balancer", parameters.VersionControl.FirmwareName)
                Assert.Equal(3, parameters.VersionControl.ConfigVersion)
                ' The cell count is saved as three headed true/false entries, and RadioButton7
                ' selects the 5-cell one.
                Assert.Equal({"6 cells:False", "5 cells:True", "4 cells:False"}, parameters.NumberOfCells.CellCount.Select(Function(c) c.HeadingText & ":" & c.Value))
                ' Thresholds(0) holds NumericUpDown2; voltage limit 0 keeps its default of 4.2.
                Assert.Equal(20.5D, parameters.BalancingControl.Thresholds(0).Value)
                Assert.Equal("Maximum cell voltage", parameters.CellVoltageLimits.VoltageLimits(0).HeadingText)
                Assert.Equal(4.2D, parameters.CellVoltageLimits.VoltageLimits(0).Value)

                form.NumericUpDown8.Value = 10.5D
                ' Once a file name is known, Save writes without a dialog, and Exit then closes
                ' without a prompt.
                Assert.Empty(Answer(Sub() form.SaveToolStripMenuItem.PerformClick()))
                Assert.Equal(10.5D, Saved().BalancingControl.Thresholds(1).Value)
                Assert.Empty(Answer(Sub() form.ExitToolStripMenuItem.PerformClick()))
                Assert.True(form.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenLoadsAParameterFileIntoConfigureTab()
        WithForm(
            Sub(form)
                form.NumericUpDown5.Value = 4.3D
                form.RadioButton8.Checked = True
                form.RadioButton5.Checked = True
                form.ComboBox2.SelectedIndex = 2
                form.ComboBox1.SelectedIndex = 1
                form.CheckBox2.Checked = False
                form.NumericUpDown12.Value = -5
                SaveAs(form)
            End Sub)
        ' CloseForm cleared the default instance, so this is a fresh form and every value checked
        ' comes from the file.
        WithForm(
            Sub(form)
                Assert.Equal({"Open Battery Balancer parameter file"}, Answer(Sub() form.OpenToolStripMenuItem.PerformClick(), File))
                Assert.Equal(File & " opened.", form.ToolStripStatusLabel1.Text)
                Assert.Equal("6S Battery Balancer Configuration Utility - parameters.xml", form.Text)
                Assert.Equal(4.3D, form.NumericUpDown5.Value)
                Assert.True(form.RadioButton8.Checked)
                Assert.True(form.RadioButton5.Checked)
                Assert.Equal(2, form.ComboBox2.SelectedIndex)
                Assert.Equal(1, form.ComboBox1.SelectedIndex)
                Assert.False(form.CheckBox2.Checked)
                Assert.Equal(-5D, form.NumericUpDown12.Value)
                Assert.Empty(Answer(Sub() form.Close()))
            End Sub)
    End Sub

    <Theory>
    <InlineData("<html/>", "Error reading XML file: Invalid file format.", False)>
    <InlineData("Telvedor Engineering 4S Charger", "Error reading XML file: Incorrect target device.", False)>
    <InlineData("<ConfigVersion>2</ConfigVersion>", "Problem reading XML file: The format of this file is older than this software.", True)>
    <InlineData("<ConfigVersion>4</ConfigVersion>", "Problem reading XML file: The format of this file is newer than this software.", True)>
    Public Sub OpenRejectsOtherFilesAndWarnsOfOtherVersions(change As String, message As String, loads As Boolean)
        WithForm(
            Sub(form)
                SaveAs(form)
                Dim xml = IO.File.ReadAllText(File)
                ' There are three kinds of change: the whole file becomes "<html/>", the
                ' ConfigVersion element is swapped for version 2 or 4, or the firmware name is
                ' swapped for another device's.
                IO.File.WriteAllText(File, If(change.StartsWith("<html"), change,
                                     If(change.StartsWith("<"), xml.Replace("<ConfigVersion>3</ConfigVersion>", change),
                                        xml.Replace("Telvedor Engineering 6S Battery Balancer", change))))
                ' 14 differs from the saved 24, so the last assert shows whether loading happened:
                ' a bad format or device keeps 14, and a version warning still loads 24.
                form.NumericUpDown2.Value = 14D
                ' Two windows open: the open dialog, then the message box answered OK.
                Dim shown = Answer(Sub() form.OpenToolStripMenuItem.PerformClick(), File, DialogResult.OK)
                Assert.Equal(2, shown.Count)
                Assert.StartsWith(message, shown(1))
                Assert.Equal(If(loads, 24D, 14D), form.NumericUpDown2.Value)
            End Sub)
    End Sub

    <Theory>
    <InlineData(DialogResult.Yes)>
    <InlineData(DialogResult.No)>
    <InlineData(DialogResult.Cancel)>
    Public Sub ExitWithUnsavedChangesAsksToSave(reply As DialogResult)
        WithForm(
            Sub(form)
                SaveAs(form)
                ' 50 differs from the saved 45, which leaves an unsaved edit.
                form.NumericUpDown13.Value = 50
                Assert.Equal({"Parameters have changed: Save changes?"}, Answer(Sub() form.ExitToolStripMenuItem.PerformClick(), reply))
                ' Yes saves and closes, No closes without saving, and Cancel keeps the form open
                ' with the file still at 45.
                Assert.Equal(reply <> DialogResult.Cancel, form.IsDisposed)
                Assert.Equal(If(reply = DialogResult.Yes, 50D, 45D), Saved().PMUIntegration.TemperatureLimits(1).Value)
            End Sub)
    End Sub

End Class
