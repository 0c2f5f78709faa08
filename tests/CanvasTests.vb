''' <summary>The start, the canvas, the item fields and the item commands of the context menu.</summary>
Public Class CanvasTests

    <Fact>
    Public Sub Start_ReadsTheSavedGameFolderAndListsItsFontsByName()
        Using form As MME_form1 = start()
            ' basepath holds the game folder that start saved.
            Assert.Equal(Game, form.basepath)
            ' The form's game-font box and the Fonts dialog list the same font names.
            Assert.Contains("verdana-12", form.Gfont_cb.Items.Cast(Of String))
            Assert.Contains("verdana-12", Fonts.ComboBox1.Items.Cast(Of String))
            ' No entry holds the text fonts, so names are listed rather than paths into the
            ' folder.
            Assert.DoesNotContain(form.Gfont_cb.Items.Cast(Of String), Function(name) name.Contains("fonts"))
            ' The menu picture is the menu's colour alone.
            Assert.Equal(form.MenuPicPanel.Size, form.MenuPicPanel.BackgroundImage.Size)
            ' (10,10) lies outside every item, so it shows the menu's own colour.
            Assert.Equal(Color.LightGray.ToArgb, picture(form, 10, 10).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub Drag_DrawsAnItemWithItsListRowAndPaintsIt()
        Using form As MME_form1 = start()
            Dim item As Label = draw(form, 50, 40, 120, 90)
            ' The expected bounds are the drag points moved 10 px left and up, 120 - 40 = 80 wide
            ' and 90 - 30 = 60 high.
            Assert.Equal(New Rectangle(40, 30, 80, 60), item.Bounds)
            ' Row 0 stands for the menu itself, so one item gives two rows.
            Assert.Equal(2, form.ListView1.Items.Count)
            ' The row's Tag is the canvas Label, which ItemPanel_update reads for rows other than
            ' 0.
            Assert.Same(item, form.ListView1.Items(1).Tag)
            ' (60,50) lies inside the 40..120 by 30..90 rectangle, so it takes the item's colour.
            Assert.Equal(Color.DodgerBlue.ToArgb, picture(form, 60, 50).ToArgb)
            Assert.Equal(Color.LightGray.ToArgb, picture(form, 10, 10).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub ItemFields_ChangeTheItemAndItsPicture()
        Using form As MME_form1 = start()
            Dim item As Label = draw(form, 50, 40, 120, 90)
            form.name_tb.Text = "play"
            form.class_cb.Text = "Button"
            form.Title_tb.Text = "Play"
            form.LabelBorder_cb.Text = "RAISED"
            form.Cmd_tb.Text = "exec play.cfg"
            form.cvar_tb.Text = "ui_play"
            form.label_textbox.Text = "hovershader x"
            form.bg_alpha.Value = 0.5D
            ' The alpha field is applied on MouseUp, so the event follows the change of value.
            raise(form.bg_alpha, "MouseUp", mouse(0, 0))
            form.label_left.Value = 100
            raise(form.label_left, "MouseUp", mouse(0, 0))

            Dim mentry As MME_form1.Menuitem = entry(item)
            Assert.Equal("play", form.ListView1.Items(1).Text)
            ' Setting the class to Button changes the row's icon to index 2.
            Assert.Equal(2, form.ListView1.Items(1).ImageIndex)
            Assert.Equal({"play", "Button", "Play", "RAISED", "exec play.cfg", "ui_play", "hovershader x"}, {mentry.Mname, mentry.Mclass, mentry.Mtitle, mentry.Mborder, mentry.Mcmd, mentry.Mcvar, mentry.Mboxtext})
            Assert.Equal("Play", item.Text)
            ' The RAISED border is shown on the canvas as a single line.
            Assert.Equal(BorderStyle.FixedSingle, item.BorderStyle)
            ' 0.5 × 255 = 127.5, which rounds to the even 128.
            Assert.Equal(128, item.BackColor.A)
            Assert.Equal(100, item.Left)
            ' Half of DodgerBlue over the menu's LightGray.
            Dim blend As Color = picture(form, 110, 50)
            ' DodgerBlue's red of 30 at 128/255 over LightGray's 211 gives about 120, and the
            ' range allows for rounding.
            Assert.InRange(CInt(blend.R), 105, 125)
            ' The item now starts at x = 100, so (60,50) is bare menu again, while (110,50) is
            ' inside it.
            Assert.Equal(Color.LightGray.ToArgb, picture(form, 60, 50).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub SpinButtons_ApplyTheFieldToTheItemAtOnce()
        Using form As MME_form1 = start()
            Dim item As Label = draw(form, 50, 40, 120, 90)
            ' Controls(0) of a NumericUpDown is its pair of arrow buttons; y = 1 hits the upper
            ' one.
            Dim spin As Control = form.label_width.Controls(0)
            For n As Integer = 1 To 3
                raise(spin, "MouseDown", mouse(spin.Width \ 2, 1))
                raise(spin, "MouseUp", mouse(spin.Width \ 2, 1))
                raise(spin, "MouseClick", mouse(spin.Width \ 2, 1))
            Next
            ' Three clicks raise the width by 1 each, 80 to 83, and the item takes each at once.
            Assert.Equal(83, item.Width)
            spin = form.bg_alpha.Controls(0)
            ' A point near the bottom edge hits the lower arrow, which lowers the alpha.
            raise(spin, "MouseDown", mouse(spin.Width \ 2, spin.Height - 2))
            raise(spin, "MouseUp", mouse(spin.Width \ 2, spin.Height - 2))
            raise(spin, "MouseClick", mouse(spin.Width \ 2, spin.Height - 2))
            Assert.True(form.bg_alpha.Value < 1)
            ' The item's alpha is the field times 255, rounded.
            Assert.Equal(Convert.ToInt32(form.bg_alpha.Value * 255), CInt(item.BackColor.A))
        End Using
    End Sub

    <Fact>
    Public Sub EnterInTheItemFields_AppliesTheTypedPositionAndAlpha()
        Using form As MME_form1 = start()
            Dim item As Label = draw(form, 50, 40, 120, 90)
            ' Mono raises the key's KeyUp on the field's text box, not on the field.
            For Each typed In {New With {.field = form.label_left, .text = "70"}, New With {.field = form.bg_alpha, .text = "0.5"}}
                ' The typed text goes into the field's own TextBox.
                Dim box As Control = typed.field.Controls.OfType(Of TextBox).First
                box.Text = typed.text
                raise(box, "KeyUp", New KeyEventArgs(Keys.Enter))
            Next
            Assert.Equal(70, item.Left)
            ' "0.5" gives 127.5, rounded to 128, as with the spin buttons.
            Assert.Equal(128, CInt(item.BackColor.A))
        End Using
    End Sub

    <Fact>
    Public Sub NewItem_KeepsTheTitleOfTheItemBefore()
        Using form As MME_form1 = start()
            Dim first As Label = draw(form, 20, 20, 60, 60)
            form.Title_tb.Text = "Play"
            ' Drawing a second item must not copy the fields into the first item's entry or clear
            ' them.
            draw(form, 100, 100, 150, 150)
            Assert.Equal("Play", entry(first).Mtitle)
        End Using
    End Sub

    <Fact>
    Public Sub Picture_PaintsVisibleItemsBackToFrontInListOrder()
        Using form As MME_form1 = start()
            ' The two items overlap from about 50 to 90 in each direction, and (70,70) lies in
            ' both.
            Dim back As Label = draw(form, 20, 20, 100, 100)
            Dim front As Label = draw(form, 60, 60, 140, 140)
            front.BackColor = Color.Red
            form.Title_tb.Text = "W"
            ' Hiding the selected front item uncovers the back item's colour at (70,70).
            form.ToolStripMenuItem1.PerformClick()
            Assert.Equal(Color.DodgerBlue.ToArgb, picture(form, 70, 70).ToArgb)
            ' Showing all puts the front item back, and it is painted over the back one because
            ' its row comes later.
            form.ToolStripMenuItem2.PerformClick()
            Assert.Equal(Color.Red.ToArgb, picture(form, 70, 70).ToArgb)
            Assert.Equal(Color.Red.ToArgb, picture(form, 120, 120).ToArgb)
            ' The title is painted in the fore colour, centred.
            Dim bm As Bitmap = form.MenuPicPanel.BackgroundImage
            ' Some pixel in the 80..119 square, around the front item's centre, differs from its
            ' red back colour, which is where the title is drawn.
            Assert.Contains(Enumerable.Range(80, 40).SelectMany(Function(x) Enumerable.Range(80, 40).Select(Function(y) bm.GetPixel(x, y).ToArgb)), Function(argb) argb <> Color.Red.ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub Keys_MoveAndDeleteItemsOnlyWhileThePointerIsOverTheCanvas()
        Using form As MME_form1 = start()
            Dim item As Label = draw(form, 50, 40, 120, 90)
            ' The outline image is kept so the test can check that it was let go after a move.
            Dim outline As Image = item.Image
            raise(form.MenuPicPanel, "MouseEnter", EventArgs.Empty)
            raise(form, "KeyDown", New KeyEventArgs(Keys.Right))
            raise(form, "KeyDown", New KeyEventArgs(Keys.Down))
            ' Each arrow key moves the item by one pixel: 40 to 41 and 30 to 31, and the Left
            ' field follows.
            Assert.Equal(New Point(41, 31), item.Location)
            Assert.Equal(41, form.label_left.Value)
            ' The outline drawn again for each step replaces the old one, which is let go.
            Assert.Throws(Of ArgumentException)(Function() outline.Width)

            ' With the pointer over a text field, arrows and Delete leave the item alone, so
            ' typing in fields is not taken for canvas keys.
            raise(form.name_tb, "MouseEnter", EventArgs.Empty)
            raise(form, "KeyDown", New KeyEventArgs(Keys.Right))
            raise(form, "KeyDown", New KeyEventArgs(Keys.Delete))
            Assert.Equal(New Point(41, 31), item.Location)
            Assert.Equal(2, form.ListView1.Items.Count)

            ' With the pointer over the list, Delete works as it does over the canvas.
            raise(form.ListView1, "MouseEnter", EventArgs.Empty)
            raise(form, "KeyDown", New KeyEventArgs(Keys.Delete))
            Assert.Equal(1, form.ListView1.Items.Count)
            Assert.True(item.IsDisposed)
            ' The deleted item is no longer painted.
            Assert.Equal(Color.LightGray.ToArgb, picture(form, 60, 50).ToArgb)

            ' With nothing selected, the keys do nothing.
            raise(form, "KeyDown", New KeyEventArgs(Keys.Delete))
            raise(form, "KeyDown", New KeyEventArgs(Keys.Right))
            Assert.Equal(1, form.ListView1.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SelectImage_ShowsTgaAndJpgUprightAndWritesTheShader()
        Using form As MME_form1 = start()
            Dim item As Label = draw(form, 50, 40, 120, 90)
            draw(form, 150, 150, 180, 180)
            ' Delete removes the second item, which was selected after drawing, so nothing is
            ' selected afterwards.
            form.DeleteItemToolStripMenuItem.PerformClick()
            ' With nothing selected, no file is asked for.
            Assert.Equal(0, answer(Sub() form.SelectImageToolStripMenuItem.PerformClick(), Sub(dialog) pick(dialog, "grad.tga")))
            ' A click on the first item selects it before an image is chosen.
            raise(item, "MouseDown", mouse(5, 5))
            raise(item, "MouseUp", mouse(5, 5))
            form.label_textbox.Text = "hovershader x"
            For Each name As String In {"grad.tga", "grad.jpg"}
                answer(Sub() form.SelectImageToolStripMenuItem.PerformClick(), Sub(dialog) pick(dialog, name))
                Dim image As Bitmap = item.BackgroundImage
                ' Blue in row 0 and red in the last row mean an upright picture for both formats,
                ' although the loader hands a .tga over bottom-up.
                Assert.True(image.GetPixel(0, 0).B > 200 AndAlso image.GetPixel(0, image.Height - 1).R > 200, name)
                ' The typed line stays, and one shader line with the path under textures/ follows
                ' it; a second choice replaces that line instead of adding another.
                Assert.Equal({"hovershader x", "shader  ""textures/" & name & """ "}, entry(item).Mboxtext.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries))
            Next
            ' Clearing the image removes the picture and the shader line and keeps the typed line
            ' with its line break.
            form.ToolStripMenuItem3.PerformClick()
            Assert.Null(item.BackgroundImage)
            Assert.Equal("hovershader x" & vbCrLf, entry(item).Mboxtext)
        End Using
    End Sub

    <Fact>
    Public Sub HideAndShow_HideTheSelectionAndShowItOrAllAgain()
        Using form As MME_form1 = start()
            ' With nothing selected, Show does nothing.
            form.showitems.PerformClick()
            Dim first As Label = draw(form, 20, 20, 60, 60)
            Dim second As Label = draw(form, 100, 100, 150, 150)
            ' The item drawn last is the one selected, so it is the one hidden.
            form.ToolStripMenuItem1.PerformClick()
            Assert.False(second.Visible)
            ' Show brings back the hidden selection.
            form.showitems.PerformClick()
            Assert.True(second.Visible)
            first.Visible = False
            ' This command shows every item, including one hidden directly.
            form.ToolStripMenuItem2.PerformClick()
            Assert.True(first.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SendToBackAndBringToFront_ReorderTheListAndThePicture()
        Using form As MME_form1 = start()
            Dim back As Label = draw(form, 20, 20, 100, 100)
            Dim front As Label = draw(form, 60, 60, 140, 140)
            front.BackColor = Color.Red
            ' Sending to back moves the front item's row to 1, just after the menu row, and the
            ' picture is repainted in the new order.
            form.SendToBackToolStripMenuItem.PerformClick()
            Assert.Same(front, form.ListView1.Items(1).Tag)
            Assert.Equal(Color.DodgerBlue.ToArgb, picture(form, 70, 70).ToArgb)
            ' Bringing to front moves its row last, so it is painted on top again.
            form.BringToFrontToolStripMenuItem.PerformClick()
            Assert.Same(front, form.ListView1.Items(2).Tag)
            Assert.Equal(Color.Red.ToArgb, picture(form, 70, 70).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub Delete_RemovesTheSelectionButNotLockedItems()
        Using form As MME_form1 = start()
            Dim first As Label = draw(form, 20, 20, 60, 60)
            ' The lock applies to the first item, which is selected just after it is drawn.
            form.ItemLock.PerformClick()
            draw(form, 100, 100, 150, 150)
            ' Only the unlocked second item goes, leaving the menu row and the first item.
            form.DeleteItemToolStripMenuItem.PerformClick()
            Assert.Equal(2, form.ListView1.Items.Count)
            ' Nothing is selected now, so Delete does nothing.
            form.DeleteItemToolStripMenuItem.PerformClick()
            Assert.False(first.IsDisposed)
            ' Selecting the locked item and deleting it leaves both its row and its Label, since
            ' DeleteMenuItem skips locked entries.
            raise(first, "MouseDown", mouse(5, 5))
            raise(first, "MouseUp", mouse(5, 5))
            form.DeleteItemToolStripMenuItem.PerformClick()
            Assert.Same(first, form.ListView1.Items(1).Tag)
            Assert.False(first.IsDisposed)
        End Using
    End Sub

End Class
