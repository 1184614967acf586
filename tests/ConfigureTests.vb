Imports WindowsApplication1

''' <summary>
''' Checks how the Configure tab's controls react to each other on a shown form: paired numeric
''' fields push each other along to keep a fixed gap, check boxes and a radio button enable the
''' controls tied to them, and any edit makes closing ask to save.
''' </summary>
Public Class ConfigureTests

    <Fact>
    Public Sub ConfigureTabKeepsItsGapsEnablesItsFieldsAndMarksEditsUnsaved()
        WithForm(
            Sub(form)
                ' Worked gaps: 20 in NumericUpDown4 pulls NumericUpDown7 down to 10, and 95 in
                ' NumericUpDown7 pushes NumericUpDown4 up to 105, a gap of 10 both ways; the next
                ' pair keeps 0.1, with 3.85 giving 3.75 and 4.2 giving 4.3.
                form.NumericUpDown4.Value = 20
                Assert.Equal(10D, form.NumericUpDown7.Value)
                form.NumericUpDown7.Value = 95
                Assert.Equal(105D, form.NumericUpDown4.Value)
                form.NumericUpDown5.Value = 3.85D
                Assert.Equal(3.75D, form.NumericUpDown6.Value)
                form.NumericUpDown6.Value = 4.2D
                Assert.Equal(4.3D, form.NumericUpDown5.Value)

                form.CheckBox2.Checked = False
                Assert.False(form.NumericUpDown1.Enabled Or form.Label23.Enabled Or form.Label27.Enabled)
                form.CheckBox3.Checked = False
                Assert.False(form.NumericUpDown11.Enabled Or form.Label118.Enabled Or form.Label108.Enabled)
                form.CheckBox2.Checked = True
                Assert.True(form.NumericUpDown1.Enabled And form.Label23.Enabled And form.Label27.Enabled)
                Assert.False(form.GroupBox7.Enabled)
                form.RadioButton5.Checked = True
                Assert.True(form.GroupBox7.Enabled)

                ' Cancel at the save prompt stops the close.
                Assert.Equal({"Parameters have changed: Save changes?"}, Answer(Sub() form.Close(), DialogResult.Cancel))
                Assert.False(form.IsDisposed)
            End Sub)
    End Sub

End Class
