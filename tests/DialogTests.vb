''' <summary>The Fonts and Preferences dialogs.</summary>
Public Class DialogTests

    <Fact>
    Public Sub Fonts_MapsAGameFontToTheWindowsFontOfTheItemsThatUseIt()
        ' start clears the saved settings and points basepath at the test game folder, whose fonts
        ' folder holds facfont-20 and verdana-12, the two game fonts switched between here.
        Using form As MME_form1 = start()
            Dim item As Label = draw(form, 50, 40, 120, 90)
            Dim serif As New Font(FontFamily.GenericSerif, 20, FontStyle.Bold)
            ' PerformClick blocks in the modal Fonts dialog; answer's timer runs the reply once
            ' the dialog has stayed open for 40 ticks of 50 ms, and the reply must close it so
            ' that the click returns.
            answer(Sub() form.FontsToolStripMenuItem.PerformClick(), Sub(dialog)
                                                                         Fonts.ComboBox1.SelectedItem = "facfont-20"
                                                                         Fonts.map_font(serif)
                                                                         Fonts.ComboBox1.SelectedItem = "verdana-12"
                                                                         ' verdana-12 was not mapped, so the mapping is kept
                                                                         ' per game font and the label falls back to this
                                                                         ' text.
                                                                         Assert.Equal("No Windows font", Fonts.Label2.Text)
                                                                         Fonts.ComboBox1.SelectedItem = "facfont-20"
                                                                         Assert.Equal(serif.FontFamily.Name & ", 20 px, Bold", Fonts.Label2.Text)
                                                                         dialog.Close()
                                                                     End Sub)
            ' Kept to prove that picking an unmapped game font leaves the item's Font object
            ' untouched, not just equal.
            Dim unmapped As Font = item.Font
            form.Gfont_cb.SelectedItem = "verdana-12"
            Assert.Same(unmapped, item.Font)
            form.Gfont_cb.SelectedItem = "facfont-20"
            Assert.Equal(serif.FontFamily.Name, item.Font.FontFamily.Name)
            ' serif was built in the Font constructor's default unit, points, yet the item's font
            ' is 20 pixels, matching the dialog's "20 px" text.
            Assert.Equal({20.0F, GraphicsUnit.Pixel, FontStyle.Bold}, New Object() {item.Font.Size, item.Font.Unit, item.Font.Style})
            ' The label and its Menuitem share one Font object.
            Assert.Same(item.Font, entry(item).Mfont)
        End Using
    End Sub

    <Fact>
    Public Sub Preferences_SavesWhatTheEditorAndNewItemsTakeAndOpensWithIt()
        ' A sibling of the game's main folder; only the path text is compared, so it need not
        ' exist.
        Dim other As String = IO.Path.Combine(IO.Path.GetDirectoryName(Game), "other")
        Using form As MME_form1 = start()
            answer(Sub() form.PreferencesToolStripMenuItem.PerformClick(), Sub(dialog)
                                                                               Prefs.backcolor_label.BackColor = Color.Green
                                                                               Prefs.CheckBox3.Checked = True
                                                                               Prefs.TextBox1.Text = other
                                                                               Prefs.NumericUpDown1.Value = 2
                                                                               Prefs.OK_Button.PerformClick()
                                                                           End Sub)
            Assert.Equal(other, form.basepath)
            Assert.Equal(2D, form.renderscale)
        End Using
        ' start(False) keeps the registry written by the first form, so this second form opens
        ' with what was saved there.
        Using form As MME_form1 = start(False)
            Assert.Equal(other, form.basepath)
            Assert.Equal(2D, form.renderscale)
            Dim item As Label = draw(form, 50, 40, 120, 90)
            ' A newly drawn item takes the saved back colour; ToArgb is compared because Color
            ' equality also compares the names of named colours such as Color.Green.
            Assert.Equal(Color.Green.ToArgb, item.BackColor.ToArgb)
            Assert.NotEqual(Color.Yellow.ToArgb, item.ForeColor.ToArgb)
            answer(Sub() form.PreferencesToolStripMenuItem.PerformClick(), Sub(dialog)
                                                                               Assert.Equal({other, "2", "True", "False"}, New String() {Prefs.TextBox1.Text, Prefs.NumericUpDown1.Value.ToString, Prefs.CheckBox3.Checked.ToString, Prefs.CheckBox2.Checked.ToString})
                                                                               Assert.Equal(Color.Green.ToArgb, Prefs.backcolor_label.BackColor.ToArgb)
                                                                               Prefs.Cancel_Button.PerformClick()
                                                                           End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Preferences_ForceOnMenuPullsAnItemThatSticksOutBackInside()
        Using form As MME_form1 = start()
            Microsoft.Win32.Registry.SetValue(Key, "ForceOnMenu", "off")
            ' With ForceOnMenu off in the registry and control_ck cleared, a drawn item may stick
            ' out past the menu's edges.
            form.control_ck = False
            Dim item As Label = draw(form, 300, 200, 400, 260)
            ' The item starts 10 pixels before the press point: dragging from (300, 200) to (400,
            ' 260) gives x 290 to 400 and y 190 to 260, past the right and bottom edges.
            Assert.Equal(New Rectangle(290, 190, 110, 70), item.Bounds)
            answer(Sub() form.PreferencesToolStripMenuItem.PerformClick(), Sub(dialog)
                                                                               Prefs.CheckBox1.Checked = True
                                                                               Prefs.OK_Button.PerformClick()
                                                                           End Sub)
            ' Turning the option on moves the item back without resizing it, so its right edge 210
            ' + 110 lands on 320 and its bottom 170 + 70 on 240.
            Assert.Equal(New Rectangle(210, 170, 110, 70), item.Bounds)
            ' OK also writes the choice to the registry as the text on.
            Assert.Equal("on", Microsoft.Win32.Registry.GetValue(Key, "ForceOnMenu", Nothing))
        End Using
    End Sub

End Class
