''' <summary>The File menu: New, Open, Save and Save As of .urc menu files.</summary>
Public Class FileTests

    ''' <summary>
    ''' A menu written by hand: keywords in mixed case (NAME, TextAlign), a blank line, and lines
    ''' with no field of their own (showcommand, hovershader, shader), which the assertions expect
    ''' to be kept as text.
    ''' </summary>
    Private Const HandMade As String =
        "menu ""Main Menu"" 320 240 FROM_LEFT 0.5" & vbCrLf &
        "  ALIGN left top" & vbCrLf &
        "fadein 1.5" & vbCrLf &
        "bgcolor 1.00 0.00 0.00 0.50" & vbCrLf &
        "bgfill 0.00 0.00 1.00 0.25" & vbCrLf &
        "borderstyle ""RAISED""" & vbCrLf &
        "fullscreen 1" & vbCrLf &
        "virtualres 0" & vbCrLf &
        "showcommand ""ui_hud 0""" & vbCrLf & vbCrLf &
        "resource" & vbCrLf & "Button" & vbCrLf & "{" & vbCrLf &
        "    name ""play""" & vbCrLf &
        "    title ""Play Game""" & vbCrLf &
        "    rect 10 20 100 30" & vbCrLf &
        "    fgcolor 1.00 1.00 1.00 1.00" & vbCrLf &
        "    bgcolor 0.00 0.50 0.00 0.75" & vbCrLf &
        "    borderstyle ""RAISED""" & vbCrLf &
        "    font ""verdana-12""" & vbCrLf &
        "    textalign left" & vbCrLf &
        "    stuffcommand ""exec play.cfg""" & vbCrLf &
        "    hovershader ""textures/glow""" & vbCrLf &
        "}" & vbCrLf &
        "resource" & vbCrLf & "Label" & vbCrLf & "{" & vbCrLf &
        "NAME ""logo""" & vbCrLf &
        "rect 120 20 40 60" & vbCrLf &
        "shader ""textures/grad.tga""" & vbCrLf &
        "TextAlign right" & vbCrLf &
        "}" & vbCrLf &
        "resource" & vbCrLf & "Field" & vbCrLf & "{" & vbCrLf &
        "name ""player""" & vbCrLf &
        "rect 10 100 200 20" & vbCrLf &
        "linkcvar ""name""" & vbCrLf &
        "}" & vbCrLf &
        "end." & vbCrLf

    Private Function write_urc(ByVal text As String) As String
        ' Each file gets a fresh name in the game folder so tests do not share a file.
        Dim fileName As String = IO.Path.Combine(Game, Guid.NewGuid.ToString("N") & ".urc")
        IO.File.WriteAllText(fileName, text)
        Return fileName
    End Function

    Private Function item(ByVal form As MME_form1, ByVal row As Integer) As Label
        ' Row 0 stays after New empties the menu, so a file's items start at row 1; each row's Tag
        ' holds the item's Label.
        Return form.ListView1.Items(row).Tag
    End Function

    ' Every value of HandMade, on the menu's fields and on the items.
    Private Sub assert_hand_made(ByVal form As MME_form1)
        Assert.Equal({"Main Menu", "FROM_LEFT", "left top", "RAISED"}, {form.MenuName_tb.Text, form.direction_cb.Text, form.MenuAlign_cb.Text, form.MenuBorder_cb.Text})
        ' The number after FROM_LEFT goes to NumericUpDown10, fadein to NumericUpDown11, and the
        ' alphas of bgcolor and bgfill to NumericUpDown7 and NumericUpDown12.
        Assert.Equal({320D, 240D, 0.5D, 1.5D, 0.5D, 0.25D}, {form.MenuWidth.Value, form.MenuHeight.Value, form.NumericUpDown10.Value, form.NumericUpDown11.Value, form.NumericUpDown7.Value, form.NumericUpDown12.Value})
        ' Alphas scale by 255: bgcolor's 0.5 gives 127.5, kept as 128, and bgfill's 0.25 gives
        ' 63.75, kept as 64.
        Assert.Equal(Color.FromArgb(128, 255, 0, 0), form.MenuPicPanel.BackColor)
        Assert.Equal(Color.FromArgb(64, 0, 0, 255), form.MenuBack.BackColor)
        Assert.Equal(Color.FromArgb(255, 255, 0, 0), form.Button1.BackColor)
        Assert.True(form.CheckBox2.Checked)
        Assert.False(form.CheckBox1.Checked)
        ' showcommand has no field of its own and is kept word for word in RichTextBox2.
        Assert.Equal("showcommand ""ui_hud 0""", form.RichTextBox2.Text.Trim)
        ' Row 0 and the three resources; the item drawn before opening is gone.
        Assert.Equal(4, form.ListView1.Items.Count)
        Assert.True(form.ListView1.Items(0).Selected)

        Dim play As MME_form1.Menuitem = entry(item(form, 1))
        Assert.Equal({"play", "Button", "Play Game", "RAISED", "verdana-12", "left", "exec play.cfg", ""}, {play.Mname, play.Mclass, play.Mtitle, play.Mborder, play.Mgfont, play.MtextAlign, play.Mcmd, play.Mcvar})
        ' hovershader is not one of the item lines read into fields, so it stays in Mboxtext.
        Assert.Equal("hovershader ""textures/glow""", play.Mboxtext.Trim)
        ' The list shows each item's name, and the Label's NAME in capitals is read like name.
        Assert.Equal({"play", "logo", "player"}, {form.ListView1.Items(1).Text, form.ListView1.Items(2).Text, form.ListView1.Items(3).Text})
        ' The icon index follows the class: Button, Label and Field give 2, 1 and 4.
        Assert.Equal({2, 1, 4}, {form.ListView1.Items(1).ImageIndex, form.ListView1.Items(2).ImageIndex, form.ListView1.Items(3).ImageIndex})
        Assert.Equal(New Rectangle(10, 20, 100, 30), item(form, 1).Bounds)
        ' bgcolor 0 0.5 0 0.75 gives alpha 0.75 x 255 = 191.25, kept as 191, and green 127.5, kept
        ' as 128.
        Assert.Equal(Color.FromArgb(191, 0, 128, 0), item(form, 1).BackColor)
        ' Compared by ToArgb, since a parsed white does not equal the named Color.White under
        ' Color equality.
        Assert.Equal(Color.White.ToArgb, item(form, 1).ForeColor.ToArgb)
        Assert.Equal("Play Game", item(form, 1).Text)
        Assert.Equal(ContentAlignment.MiddleLeft, item(form, 1).TextAlign)
        Assert.Equal(BorderStyle.FixedSingle, item(form, 1).BorderStyle)

        Dim logo As Label = item(form, 2)
        Assert.Equal(New Rectangle(120, 20, 40, 60), logo.Bounds)
        Assert.Equal(ContentAlignment.MiddleRight, logo.TextAlign)
        Assert.Equal("shader ""textures/grad.tga""", entry(logo).Mboxtext.Trim)
        ' The shader line loads textures/grad.tga as the background; its top pixel is blue
        ' although the file stores its rows bottom-up, so the rows were put back in order when
        ' read.
        Assert.Equal(Color.Blue.ToArgb, CType(logo.BackgroundImage, Bitmap).GetPixel(0, 0).ToArgb)
        Assert.Equal("name", entry(item(form, 3)).Mcvar)
    End Sub

    <Fact>
    Public Sub Open_ReadsAHandMadeMenuIntoTheFieldsAndItems()
        Using form As MME_form1 = start()
            ' control_ck is cleared, the state that goes with ForceOnMenu off in the other tests.
            form.control_ck = False
            ' Drawn first, so the open must replace the menu rather than add to it.
            draw(form, 50, 40, 120, 90)
            Dim fileName As String = write_urc(HandMade)
            ' Open shows a file dialog; pick types the path into it and clicks Open.
            answer(Sub() form.OpenToolStripMenuItem1.PerformClick(), Sub(dialog) pick(dialog, fileName))
            assert_hand_made(form)
        End Using
    End Sub

    <Fact>
    Public Sub Open_ShowsEachItemInTheWindowsFontOfItsGameFont()
        Using form As MME_form1 = start()
            ' Fonts is the editor's own dialog instance, so a mapping made here is the one
            ' open_menu uses.
            Fonts.ComboBox1.SelectedItem = "facfont-20"
            Fonts.map_font(New Font(FontFamily.GenericSerif, 20, FontStyle.Bold))
            Dim urc As String = "menu ""m"" 640 480 NONE 0" & vbCrLf
            For Each name As String In {"facfont-20", "verdana-12"}
                urc &= "resource" & vbCrLf & "Label" & vbCrLf & "{" & vbCrLf & "rect 0 0 50 50" & vbCrLf & "font """ & name & """" & vbCrLf & "}" & vbCrLf
            Next
            form.open_menu(write_urc(urc & "end."))
            Dim mapped As Font = item(form, 1).Font
            Assert.Equal({FontFamily.GenericSerif.Name, 20.0F, FontStyle.Bold}, New Object() {mapped.FontFamily.Name, mapped.Size, mapped.Style})
            Assert.Same(mapped, entry(item(form, 1)).Mfont)
            ' verdana-12 has no mapping, and its item is expected at size 12, the number in its
            ' name.
            Assert.Equal(12.0F, item(form, 2).Font.Size)
        End Using
    End Sub

    <Fact>
    Public Sub SaveAsThenOpen_GivesEveryValueBack()
        Using form As MME_form1 = start()
            form.control_ck = False
            form.open_menu(write_urc(HandMade))
            Dim copy As String = IO.Path.Combine(Game, Guid.NewGuid.ToString("N") & ".urc")
            answer(Sub() form.SaveAsMenuItem.PerformClick(), Sub(dialog) pick(dialog, copy))
            Dim saved As String = IO.File.ReadAllText(copy)
            ' New first, so what is checked next comes from the saved file alone.
            form.NewMenuItem.PerformClick()
            form.open_menu(copy)
            assert_hand_made(form)
            form.save_menu(copy)
            ' Saving the reopened menu writes the same text, so a save and open round trip loses
            ' nothing.
            Assert.Equal(saved, IO.File.ReadAllText(copy))
            ' The 191 alpha and 128 green read from the file go back out as 0.75 and 0.50: 191 /
            ' 255 is 0.749 and 128 / 255 is 0.502, written at two decimals.
            Assert.Contains("bgcolor 0.00 0.50 0.00 0.75", saved)
            Assert.Contains("menu ""Main Menu"" 320 240 FROM_LEFT 0.5", saved)
        End Using
    End Sub

    <Fact>
    Public Sub Save_WritesToTheOpenedFileAndAsksForANameWithoutOne()
        Using form As MME_form1 = start()
            form.control_ck = False
            Dim fileName As String = write_urc(HandMade)
            form.open_menu(fileName)
            form.MenuName_tb.Text = "Renamed"
            ' No dialog opens: Save writes to the file the menu was opened from.
            Assert.Equal(0, answer(Sub() form.SaveToolStripMenuItem1.PerformClick(), Sub(dialog) dialog.Close()))
            Assert.StartsWith("menu ""Renamed""", IO.File.ReadAllText(fileName))

            ' New forgets that file name, so the next Save asks for one in one dialog; a new menu
            ' is named NewMenuName.
            form.NewMenuItem.PerformClick()
            Dim fresh As String = IO.Path.Combine(Game, Guid.NewGuid.ToString("N") & ".urc")
            Assert.Equal(1, answer(Sub() form.SaveToolStripMenuItem1.PerformClick(), Sub(dialog) pick(dialog, fresh)))
            Assert.StartsWith("menu ""NewMenuName""", IO.File.ReadAllText(fresh))
        End Using
    End Sub

    <Fact>
    Public Sub New_LeavesAnEmptyMenuWithTheStartingFields()
        Using form As MME_form1 = start()
            ' The fields as start leaves them, to compare with after New.
            Dim started As Object() = {form.MenuName_tb.Text, form.MenuWidth.Value, form.MenuHeight.Value, form.direction_cb.Text, form.MenuAlign_cb.Text, form.MenuBorder_cb.Text, form.MenuPicPanel.BackColor.ToArgb, form.MenuBack.BackColor.ToArgb, form.NumericUpDown7.Value, form.NumericUpDown12.Value, form.CheckBox1.Checked, form.CheckBox2.Checked, form.RichTextBox2.Text}
            form.control_ck = False
            form.open_menu(write_urc(HandMade))
            ' Lock is clicked before New, and New still removes the items, leaving one row and no
            ' labels on the canvas.
            form.ItemLock.PerformClick()
            form.NewMenuItem.PerformClick()
            Assert.Equal(1, form.ListView1.Items.Count)
            Assert.Equal(0, form.MenuPicPanel.Controls.Count)
            Assert.Equal(started, New Object() {form.MenuName_tb.Text, form.MenuWidth.Value, form.MenuHeight.Value, form.direction_cb.Text, form.MenuAlign_cb.Text, form.MenuBorder_cb.Text, form.MenuPicPanel.BackColor.ToArgb, form.MenuBack.BackColor.ToArgb, form.NumericUpDown7.Value, form.NumericUpDown12.Value, form.CheckBox1.Checked, form.CheckBox2.Checked, form.RichTextBox2.Text})
        End Using
    End Sub

    <Fact>
    Public Sub Open_AsksOnceAboutForceOnMenuWhenItemsStickOut()
        ' The menu is 100 by 100; the first Label is wider than it and the second runs 10 pixels
        ' past its right and bottom edges.
        Dim wide As String = write_urc("menu ""m"" 100 100 NONE 0" & vbCrLf &
            "resource" & vbCrLf & "Label" & vbCrLf & "{" & vbCrLf & "rect 0 0 150 50" & vbCrLf & "}" & vbCrLf &
            "resource" & vbCrLf & "Label" & vbCrLf & "{" & vbCrLf & "rect 60 60 50 50" & vbCrLf & "}" & vbCrLf & "end.")
        Using form As MME_form1 = start()
            Assert.Equal(1, answer(Sub() form.open_menu(wide), Sub(dialog) dialog.DialogResult = DialogResult.No))
            ' Answering No pulls the items inside: the wide one is cut to the menu's width of 100
            ' at x 0.
            Assert.Equal(New Rectangle(0, 0, 100, 50), item(form, 1).Bounds)
            ' The other keeps its 50 by 50 size and moves from (60, 60) to (50, 50), so its edges
            ' meet the menu's.
            Assert.Equal(New Rectangle(50, 50, 50, 50), item(form, 2).Bounds)

            ' Opening again and answering Yes leaves the items as the file has them; two dialogs
            ' are counted this time.
            Assert.Equal(2, answer(Sub() form.open_menu(wide), Sub(dialog) dialog.DialogResult = DialogResult.Yes))
            Assert.Equal(New Rectangle(0, 0, 150, 50), item(form, 1).Bounds)
            ' Yes turns ForceOnMenu off in the editor, in the Preferences box and in the registry.
            Assert.False(form.control_ck)
            Assert.False(Prefs.CheckBox1.Checked)
            Assert.Equal("off", Microsoft.Win32.Registry.GetValue(Key, "ForceOnMenu", Nothing))
        End Using
    End Sub

End Class
