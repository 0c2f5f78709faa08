Imports System.Reflection

''' <summary>Add Item, Clone, Lock and Unlock, Textalign, Enter in the menu's fields, Preview.</summary>
Public Class ItemCommandTests

    ' Selects labels together, as Ctrl-clicks on each do.
    Private Sub select_all(ByVal form As MME_form1, ByVal ParamArray labels As Label())
        ' sel_items is private, so it is set by reflection to an array of Control, the element
        ' type that selected reads back.
        GetType(MME_form1).GetField("sel_items", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form, labels.Cast(Of Control).ToArray)
    End Sub

    Private Function selected(ByVal form As MME_form1) As Control()
        ' Reads the same private field, to check which items a command left selected.
        Return GetType(MME_form1).GetField("sel_items", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
    End Function

    <Fact>
    Public Sub AddItem_MakesADefaultItemThatIsClampedOutlinedAndDrawn()
        Using form As MME_form1 = start()
            ' A menu narrower than a new item, so the item has to be clamped.
            form.MenuWidth.Value = 80
            form.ToolStripMenuItem4.PerformClick()
            Dim item As Label = form.lastlabel
            Assert.Equal(2, form.ListView1.Items.Count)
            ' The new item is cut to the menu's width of 80 at x 0.
            Assert.Equal(New Rectangle(0, 10, 80, 100), item.Bounds)
            Assert.NotNull(item.Image)
            ' The item is also painted into the menu picture, and (40, 50) lies inside it.
            Assert.Equal(Color.DodgerBlue.ToArgb, picture(form, 40, 50).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub Clone_CopiesEachSelectedItemAndSelectsTheCopies()
        Using form As MME_form1 = start()
            Dim first As Label = draw(form, 20, 20, 60, 60)
            ' These fields go to first, the item just drawn, and the copy must carry them.
            form.class_cb.Text = "Slider"
            form.Title_tb.Text = "Volume"
            form.Cmd_tb.Text = "set vol"
            form.cvar_tb.Text = "s_volume"
            form.LabelBorder_cb.Text = "3D_BORDER"
            form.TextAlign_cb.Text = "right"
            form.label_textbox.Text = "shader ""textures/grad.tga"""
            first.BackColor = Color.FromArgb(100, Color.Red)
            first.BackgroundImage = New Bitmap(2, 2)
            Dim second As Label = draw(form, 100, 100, 150, 150)
            select_all(form, first, second)
            form.Clone.PerformClick()

            ' Row 0, the two items and one copy of each.
            Assert.Equal(5, form.ListView1.Items.Count)
            Dim copy As Label = form.ListView1.Items(3).Tag
            Dim mentry As MME_form1.Menuitem = entry(copy)
            Dim source As MME_form1.Menuitem = entry(first)
            Assert.Equal(first.Bounds, copy.Bounds)
            ' The copy carries first's fields; its name is default and its game font facfont-20,
            ' as neither was set here.
            Assert.Equal({"Slider", "default", "Volume", "right", "facfont-20", "set vol", "s_volume", "3D_BORDER", source.Mboxtext}, {mentry.Mclass, mentry.Mname, mentry.Mtitle, mentry.MtextAlign, mentry.Mgfont, mentry.Mcmd, mentry.Mcvar, mentry.Mborder, mentry.Mboxtext})
            Assert.Equal(7, form.ListView1.Items(3).ImageIndex)
            Assert.Equal({first.BackColor, first.ForeColor}, {copy.BackColor, copy.ForeColor})
            ' The copy shares the source's background image and font objects.
            Assert.Same(first.BackgroundImage, copy.BackgroundImage)
            Assert.Same(source.Mfont, mentry.Mfont)
            ' 3D_BORDER shows as Fixed3D and right as MiddleRight.
            Assert.Equal({"Volume", ContentAlignment.MiddleRight, BorderStyle.Fixed3D}, New Object() {copy.Text, copy.TextAlign, copy.BorderStyle})
            ' After Clone the copies, rows 3 and 4, are the selection instead of the sources.
            Assert.Equal({form.ListView1.Items(3).Tag, form.ListView1.Items(4).Tag}, selected(form))
        End Using
    End Sub

    <Fact>
    Public Sub LockAndUnlock_KeepItemsInPlaceUntilUnlocked()
        Using form As MME_form1 = start()
            Dim first As Label = draw(form, 20, 20, 60, 60)
            form.class_cb.Text = "Field"
            Dim second As Label = draw(form, 100, 100, 150, 150)
            select_all(form, first, second)
            form.ItemLock.PerformClick()
            ' Both locked items take icon 12, whatever their class.
            Assert.Equal({12, 12}, {form.ListView1.Items(1).ImageIndex, form.ListView1.Items(2).ImageIndex})

            raise(form.MenuPicPanel, "MouseEnter", EventArgs.Empty)
            raise(form, "KeyDown", New KeyEventArgs(Keys.Right))
            raise(first, "MouseDown", mouse(5, 5))
            raise(first, "MouseMove", mouse(25, 5))
            raise(first, "MouseUp", mouse(25, 5))
            ' Neither the Right key nor a 20-pixel drag moves the locked item from (10, 10), where
            ' draw put it, 10 pixels before the press point.
            Assert.Equal(New Point(10, 10), first.Location)

            form.UnlockItem.PerformClick()
            ' UnlockItem unlocks first alone; it goes back to the Field icon 4 while second stays
            ' locked.
            Assert.Equal({4, 12}, {form.ListView1.Items(1).ImageIndex, form.ListView1.Items(2).ImageIndex})
            Assert.False(entry(first).Mlocked)
            Assert.True(entry(second).Mlocked)

            form.ItemLock.PerformClick()
            form.ulockall.PerformClick()
            ' ulockall unlocks both, and each gets its class icon back: 4 for Field, 1 for Label.
            Assert.Equal({4, 1}, {form.ListView1.Items(1).ImageIndex, form.ListView1.Items(2).ImageIndex})
            select_all(form, first, second)
            raise(form, "KeyDown", New KeyEventArgs(Keys.Right))
            ' Unlocked, Right moves each selected item one pixel: first from 10 to 11, and second,
            ' drawn from 100 and so placed at 90, to 91.
            Assert.Equal({11, 91}, {first.Left, second.Left})
        End Using
    End Sub

    <Fact>
    Public Sub Textalign_StoresTheChoiceAndAlignsTheText()
        Using form As MME_form1 = start()
            Dim item As Label = draw(form, 20, 20, 60, 60)
            Dim choices As String() = {"left", "right", "centerx"}
            Dim aligned As ContentAlignment() = {ContentAlignment.MiddleLeft, ContentAlignment.MiddleRight, ContentAlignment.MiddleCenter}
            For n As Integer = 0 To 2
                ' Setting the combo box's text is enough: the Menuitem and the label's alignment
                ' follow at once, and centerx becomes MiddleCenter.
                form.TextAlign_cb.Text = choices(n)
                Assert.Equal(choices(n), entry(item).MtextAlign)
                Assert.Equal(aligned(n), item.TextAlign)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub EnterInTheMenuFields_AppliesTheTypedSizeAndAlphas()
        Using form As MME_form1 = start()
            draw(form, 20, 20, 60, 60)
            form.ListView1.Items(0).Selected = True
            raise(form.ListView1, "Click", EventArgs.Empty)
            For Each typed In {New With {.field = form.MenuWidth, .text = "400"}, New With {.field = form.NumericUpDown7, .text = "0.5"}, New With {.field = form.NumericUpDown12, .text = "0.25"}}
                ' The text goes into the NumericUpDown's inner TextBox, as typing does, and the
                ' Enter key below applies it.
                typed.field.Controls.OfType(Of TextBox).First.Text = typed.text
                raise(typed.field, "KeyUp", New KeyEventArgs(Keys.Enter))
            Next
            ' Width 400 took effect; the panel stays at (120, 120) with its height of 240.
            Assert.Equal(New Rectangle(120, 120, 400, 240), form.MenuPicPanel.Bounds)
            Assert.Equal(400, form.MenuPicPanel.BackgroundImage.Width)
            ' (300, 200) lies past the old width of 320, so the rebuilt picture carries the new
            ' alpha: 0.5 x 255 kept as 128.
            Assert.Equal(128, picture(form, 300, 200).A)
            Assert.Equal(64, form.MenuBack.BackColor.A)
        End Using
    End Sub

    <Fact>
    Public Sub Preview_ShowsTheMenuPictureScaledByRenderscale()
        Using form As MME_form1 = start()
            Dim item As Label = draw(form, 20, 20, 60, 60)
            For Each scale In {1D, 2D}
                form.renderscale = scale
                form.RenderToolStripMenuItem.PerformClick()
                ' The preview is the newest form the editor owns.
                Dim preview As Form = form.OwnedForms.Last
                Dim shown As Bitmap = preview.BackgroundImage
                ' The 320 by 240 menu picture times renderscale: 640 by 480 at 2.
                Assert.Equal(New Size(320 * scale, 240 * scale), preview.ClientSize)
                Assert.Equal(shown.Size, preview.ClientSize)
                ' The item and not its dashed outline.
                Assert.Equal(Color.DodgerBlue.ToArgb, shown.GetPixel(11 * scale, 11 * scale).ToArgb)
                ' (100, 100) is outside the item, where the menu's grey shows.
                Assert.Equal(Color.LightGray.ToArgb, shown.GetPixel(100 * scale, 100 * scale).ToArgb)
                ' Closed so each pass leaves no preview behind.
                preview.Close()
            Next
        End Using
    End Sub

End Class
