' Lets the user draw, select, move and resize label items on a menu picture panel, and keeps each
' label, its list entry and its item record in step. A left press on the empty panel creates a
' label through new_label, and the following moves size it. A press on a label, or Alt or Ctrl on
' the panel, sets one of the shared mode flags makectrl, sizectrl and Dragging, which the move
' handlers read and the mouse-up handlers clear. After each gesture, check_ctrl clamps items to
' the menu size and fills the position fields, hilight_cntrl draws dashed outlines as each
' selected label's Image, and draw_background repaints every item into the panel's background
' picture. Colours, the base path and the force-on-menu flag are read from the current user's
' registry at load, and colours again whenever an item is created.
Partial Public Class MME_form1
    Inherits System.Windows.Forms.Form

#Region "move label with panel"
    ''' <summary>
    ''' A left press on empty panel space starts one of three gestures. Once an item exists, Alt
    ''' alone resizes the current selection and Ctrl alone moves it; the checks use equality, so Alt
    ''' or Ctrl combined with another modifier falls through to creating a label.
    ''' </summary>
    Private Sub panel_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MenuPicPanel.MouseDown
        If (e.Button = Windows.Forms.MouseButtons.Left) Then

            If lastlabel IsNot Nothing Then

                If Control.ModifierKeys = Keys.Alt Then
                    mouseDownLocation.X = e.X
                    mouseDownLocation.Y = e.Y
                    sizectrl = True
                    Return

                End If

                If Control.ModifierKeys = Keys.Control Then
                    mouseDownLocation.X = e.X
                    mouseDownLocation.Y = e.Y
                    Dragging = True
                    Return

                End If

            End If

            ' The new label's corner goes 10 pixels up and left of the press, and that point is
            ' kept as the anchor the move handler measures size from. Example: a press at (50, 40)
            ' puts the corner at (40, 30).
            mouseDownLocation.X = e.X - 10
            mouseDownLocation.Y = e.Y - 10
            ' makectrl stays 1 until mouse-up, so every move in between resizes this new label.
            makectrl = 1
            new_label(mouseDownLocation.X, mouseDownLocation.Y)
            lastlabel.Location = mouseDownLocation
            lastlabel.BringToFront()

        End If
    End Sub

    Private Sub panel_mousemove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MenuPicPanel.MouseMove

        Dim mypan As System.Windows.Forms.Label
        Dim Menuitem As MME_form1.Menuitem
        If lastlabel Is Nothing Then Return

        If makectrl = 1 Then

            Dim myinc As New Size

            ' The size is the distance from the anchor to the cursor on each axis, in either
            ' direction, while the corner stays put. Continuing the example, the cursor at (120,
            ' 90) gives 80 by 60, and at (20, 10) it gives 20 by 20.
            myinc.Width = Math.Abs(mouseDownLocation.X - e.X)
            myinc.Height = Math.Abs(mouseDownLocation.Y - e.Y)
            lastlabel.Size = myinc
            lastlabel.Image = Nothing

        End If

        ' The anchor follows the cursor after each step, so each move adds only the change since
        ' the last event, and these steps add up to the whole drag. Locked items keep their size.
        If sizectrl Then

            For Each mypan In sel_items

                Menuitem = CType(mypan.Tag, MME_form1.Menuitem)
                If Menuitem.Mlocked Then Continue For
                mypan.Width = mypan.Width + (e.X - mouseDownLocation.X)
                mypan.Height = mypan.Height + (e.Y - mouseDownLocation.Y)
                ' The outline image was drawn for the old size, so it is released; hilight_cntrl
                ' builds a new one on mouse-up.
                If mypan.Image IsNot Nothing Then mypan.Image.Dispose()
                mypan.Image = Nothing

            Next

            draw_background(True)

            mouseDownLocation.X = e.X
            mouseDownLocation.Y = e.Y

        End If

        ' Moves every unlocked selected label by the cursor's change since the last event, in
        ' panel coordinates.
        If Dragging Then

            For Each mypan In sel_items

                Menuitem = CType(mypan.Tag, MME_form1.Menuitem)
                If Menuitem.Mlocked Then Continue For
                mypan.Left = mypan.Left + (e.X - mouseDownLocation.X)
                mypan.Top = mypan.Top + (e.Y - mouseDownLocation.Y)

            Next

            draw_background(True)

            mouseDownLocation.X = e.X
            mouseDownLocation.Y = e.Y

        End If

    End Sub

    ''' <summary>
    ''' Ends any gesture, then clamps items to the menu, refreshes the position fields and outlines,
    ''' and repaints. Nothing happens before the first item exists.
    ''' </summary>
    Private Sub panel_mouseup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MenuPicPanel.MouseUp

        If lastlabel Is Nothing Then Return
        makectrl = 0
        sizectrl = False
        Dragging = False
        check_ctrl()
        hilight_cntrl()
        draw_background(True)

    End Sub

#End Region

#Region " Draw and drag and drop controls on menu"

    ''' <summary>
    ''' new_label wires this to each label, so coordinates are relative to the pressed label, not
    ''' the panel. Alt alone starts a resize of the present selection without changing it. Any other
    ''' left press adds the label to the selection, shows it in the item panel, selects and scrolls
    ''' to its list entry, and starts a move.
    ''' </summary>
    Private Sub mycntrls_mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim Menuitem As MME_form1.Menuitem

        If e.Button = Windows.Forms.MouseButtons.Left Then

            If Control.ModifierKeys = Keys.Alt Then

                sizectrl = True

            Else
                add_selected(sender)
                ItemPanel_update(sender)
                Menuitem = CType(sender.tag, MME_form1.Menuitem)
                Menuitem.Mitem.Selected = True
                Menuitem.Mitem.EnsureVisible()
                Dragging = True

            End If

            draw_background(True)
            hilight_cntrl()

            ' The grab point inside the label, which the move handler measures from.
            mouseDownLocation.X = e.X
            mouseDownLocation.Y = e.Y

        End If

    End Sub

    Private Sub mycntrls_mousemove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim mypan As System.Windows.Forms.Label
        Dim Menuitem As MME_form1.Menuitem

        ' While moving, the anchor is not updated. When the pressed label moves with the
        ' selection, it shifts by the cursor's offset from the grab point, so in its own
        ' coordinates the cursor is back at that point. Example: grabbed at (5, 5), a move to (8,
        ' 5) shifts each unlocked selected label 3 pixels right, and the cursor then reads (5, 5)
        ' again.
        If Dragging Then
            For Each mypan In sel_items

                Menuitem = CType(mypan.Tag, MME_form1.Menuitem)
                If Menuitem.Mlocked Then Continue For
                mypan.Left = mypan.Left + (e.X - mouseDownLocation.X)
                mypan.Top = mypan.Top + (e.Y - mouseDownLocation.Y)

            Next
            draw_background(True)

        ElseIf sizectrl Then

            For Each mypan In sel_items

                Menuitem = CType(mypan.Tag, MME_form1.Menuitem)
                If Menuitem.Mlocked Then Continue For
                mypan.Width = mypan.Width + (e.X - mouseDownLocation.X)
                mypan.Height = mypan.Height + (e.Y - mouseDownLocation.Y)

            Next

            hilight_cntrl()
            draw_background(True)

            ' Resizing leaves the label where it is, so here the anchor must follow the cursor, as
            ' in the panel handler.
            mouseDownLocation.X = e.X
            mouseDownLocation.Y = e.Y

        End If
    End Sub

    Private Sub mycntrls_mouseup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Dragging = False
        sizectrl = False
        check_ctrl()
        hilight_cntrl()

    End Sub

    ''' <summary>
    ''' Creates a label item with default settings, links it to a new list entry and an item record,
    ''' makes it the current and selected item, and returns the label. The three point at each
    ''' other: the label's Tag holds the record, the record holds the label and the list entry, and
    ''' the list entry's Tag holds the label. draw_background relies on that last link to find
    ''' labels in list order.
    ''' </summary>
    Private Function new_label(Optional ByVal x As Integer = 10, Optional ByVal y As Integer = 10, Optional ByVal w As Integer = 100, Optional ByVal h As Integer = 100)
        Dim mycntrl As New System.Windows.Forms.Label
        Dim tooltip1 As New ToolTip
        Dim mylastitem As Menuitem
        Dim listviewitem As System.Windows.Forms.ListViewItem

        ' Colour settings are read again for each new item, so preference changes apply to the
        ' next one. The random flags default to the text "false", which compares equal to False.
        ItemColorRandomBack = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Mohaa Menu Editor\", "ItemColorRandomBack", "false")
        ItemColorRandomFore = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Mohaa Menu Editor\", "ItemColorRandomFore", "false")
        ItemBackColor = Color.FromArgb(CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Mohaa Menu Editor\", "ItemBackColor", Color.DodgerBlue.ToArgb())))
        ItemForeColor = Color.FromArgb(CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Mohaa Menu Editor\", "ItemForeColor", Color.Yellow.ToArgb())))

        If ItemColorRandomBack = False Then
            mycntrl.BackColor = ItemBackColor
        Else
            ' Randomize reseeds from the timer. Each channel is Rnd() times 255, rounded to a
            ' value from 0 to 255, at full alpha.
            Randomize()
            mycntrl.BackColor = Color.FromArgb(255, CInt(Rnd() * 255), CInt(Rnd() * 255), CInt(Rnd() * 255))
        End If


        If ItemColorRandomFore = False Then
            mycntrl.ForeColor = ItemForeColor
        Else
            Randomize()
            mycntrl.ForeColor = Color.FromArgb(255, CInt(Rnd() * 255), CInt(Rnd() * 255), CInt(Rnd() * 255))
        End If

        mycntrl.BorderStyle = BorderStyle.None
        mycntrl.BackgroundImageLayout = ImageLayout.Stretch

        mycntrl.Font = New System.Drawing.Font("Times New Roman", 12, FontStyle.Bold, GraphicsUnit.Pixel)
        mycntrl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        mycntrl.BringToFront()

        MenuPicPanel.Controls.Add(mycntrl)
        lastlabel = mycntrl
        tooltip1.InitialDelay = 1000

        tooltip1.ReshowDelay = 500

        tooltip1.BackColor = Color.Goldenrod

        tooltip1.ShowAlways = True

        tooltip1.IsBalloon = True

        ' The tooltip shows the item name; name_tb_TextChanged keeps it current through the
        ' record's Mtooltip.
        tooltip1.SetToolTip(mycntrl, "default")

        ' Item mouse handling runs through these handlers; key_allowed and key_notallowed run as
        ' the cursor enters and leaves the label.
        AddHandler mycntrl.MouseDown, AddressOf mycntrls_mousedown
        AddHandler mycntrl.MouseMove, AddressOf mycntrls_mousemove
        AddHandler mycntrl.MouseUp, AddressOf mycntrls_mouseup
        AddHandler mycntrl.MouseEnter, AddressOf key_allowed
        AddHandler mycntrl.MouseLeave, AddressOf key_notallowed
        mycntrl.ContextMenuStrip = ContextMenuStrip1

        mycntrl.Size = New Size(w, h)

        mycntrl.Left = x
        mycntrl.Top = y

        ' The colour swatches and alpha fields go back to the default pair at full opacity, since
        ' the alpha handlers multiply a value of 1 by 255.
        bgcolor_label.BackColor = System.Drawing.Color.DodgerBlue
        fgcolor_label.BackColor = System.Drawing.Color.Yellow
        bg_alpha.Value = 1
        fg_alpha.Value = 1
        lastlabel.BringToFront()

        'listview part
        listviewitem = New System.Windows.Forms.ListViewItem

        listviewitem.Text = "default"
        listviewitem.ImageIndex = 1
        ListView1.Items.Add(listviewitem)
        ListView1.Select()

        'new tag part
        mylastitem = New Menuitem
        ' The record starts with the item defaults: label class, centred text, no border, empty
        ' command and cvar, the facfont-20 font name, and unlocked.
        mylastitem.Mitem = listviewitem
        mylastitem.Mcntrl = mycntrl
        mylastitem.Mclass = "Label"
        mylastitem.Mtitle = ""
        mylastitem.MtextAlign = "centerx"
        mylastitem.Mname = "default"
        mylastitem.Mfont = mycntrl.Font
        mylastitem.Mgfont = "facfont-20"
        mylastitem.Mcmd = ""
        mylastitem.Mcvar = ""
        mylastitem.Mborder = "NONE"
        mylastitem.Mboxtext = ""
        mylastitem.Mlocked = False
        mylastitem.Mtooltip = tooltip1

        lastlabel.Tag = mylastitem

        listviewitem.Tag = lastlabel
        lastmenuitem = CType(lastlabel.Tag, Menuitem)

        ' The title is cleared only once the new item is lastmenuitem, since its TextChanged
        ' handler writes to lastmenuitem.
        Title_tb.Text = Nothing
        label_textbox.Text = ""
        ' Setting the name raises name_tb_TextChanged, which copies it to the list entry and the
        ' tooltip and saves the items.
        name_tb.Text = "default"


        ' The new label joins the selection and is shown in the item panel, as a click on it would
        ' do.
        add_selected(lastlabel)

        ItemPanel_update(lastlabel)
        Return mycntrl

    End Function

    ''' <summary>
    ''' Takes the record from lastlabel's Tag, so a rename always applies to the current label. It
    ''' then sets the list text, the name and the tooltip to the same value and saves.
    ''' </summary>
    Private Sub name_tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles name_tb.TextChanged
        If lastlabel Is Nothing Then Return
        lastmenuitem = CType(lastlabel.Tag, Menuitem)
        lastmenuitem.Mitem.Text = name_tb.Text
        lastmenuitem.Mname = name_tb.Text
        lastmenuitem.Mtooltip.SetToolTip(lastlabel, name_tb.Text)
        SaveMenuItems()

    End Sub

    ''' <summary>
    ''' Clears every outline and list selection, then draws a dashed outline in each selected
    ''' label's fore colour and reselects its list entry. The outline is held as the label's Image,
    ''' apart from the panel's background picture.
    ''' </summary>
    Private Sub hilight_cntrl()

        Dim mentry As MME_form1.Menuitem

        ' Every panel child is cast to Label here, so the panel must hold only item labels, each
        ' with a record in its Tag.
        For Each mypan As System.Windows.Forms.Label In MenuPicPanel.Controls

            mentry = CType(mypan.Tag, MME_form1.Menuitem)
            If mypan.Image IsNot Nothing Then mypan.Image.Dispose()
            mypan.Image = Nothing
            mentry.Mitem.Selected = False

        Next

        ' An empty first slot means nothing is selected.
        If sel_items(0) Is Nothing Then Return

        For Each mypan As System.Windows.Forms.Label In sel_items

            mentry = CType(mypan.Tag, MME_form1.Menuitem)
            Dim bm As System.Drawing.Bitmap
            Dim gr As System.Drawing.Graphics

            bm = New Bitmap(mypan.Width, mypan.Height)
            gr = System.Drawing.Graphics.FromImage(bm)

            Dim pn As Pen
            pn = New Pen(mypan.ForeColor, 2)
            pn.DashStyle = Drawing2D.DashStyle.Dash
            ' Five points close the rectangle back to its start, one pixel in from the top and
            ' left and on the last pixel row and column. Example: a 100 by 40 label gives (0,1),
            ' (99,1), (99,39), (1,39), (1,1).
            Dim pts(4) As System.Drawing.Point
            pts(0) = New Point(0, 1)
            pts(1) = New Point(mypan.Width - 1, 1)
            pts(2) = New Point(mypan.Width - 1, mypan.Height - 1)
            pts(3) = New Point(1, mypan.Height - 1)
            pts(4) = New Point(1, 1)

            gr.DrawLines(pn, pts)
            gr.Dispose()
            pn.Dispose()

            mypan.Image = bm
            mentry.Mitem.Selected = True

        Next

    End Sub

    ''' <summary>
    ''' Paints the menu picture behind the items: the menu's colour, then every visible item back
    ''' to front in list order with its colour, image and text. The outlines are left out.
    ''' </summary>
    Private Sub draw_background(ByVal refresh As Boolean)

        ' The new picture is fully drawn before the swap, and the old one is disposed only after
        ' it, so the panel never holds a disposed image.
        Dim bm As New System.Drawing.Bitmap(MenuPicPanel.Width, MenuPicPanel.Height)
        Dim gr As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bm)
        Dim format As New StringFormat
        Dim old As Image = MenuPicPanel.BackgroundImage

        gr.Clear(MenuPicPanel.BackColor)
        ' Index 0 is the menu's own list entry, named through MenuName_tb, so drawing starts at 1;
        ' every other entry's Tag is its label.
        For n As Integer = 1 To ListView1.Items.Count - 1

            Dim mypan As System.Windows.Forms.Label = ListView1.Items(n).Tag
            If Not mypan.Visible Then Continue For
            Dim rect As New Rectangle(mypan.Location, mypan.Size)
            Dim back As New SolidBrush(mypan.BackColor)
            gr.FillRectangle(back, rect)
            back.Dispose()
            If mypan.BackgroundImage IsNot Nothing Then gr.DrawImage(mypan.BackgroundImage, rect)
            ' ContentAlignment holds one bit a place: 1, 16 and 256 are the left column, 2, 32 and
            ' 512 the centre; below 16 is the top row and from 256 the bottom row.
            Dim align As Integer = mypan.TextAlign
            ' Example: MiddleCenter is 32. 32 And &H111 is 0 and 32 And &H222 is 32, so the text
            ' is centred across; 32 lies from 16 up to below 256, so it is also centred down.
            ' TopRight is 4: it matches neither mask, so Far, and it is below 16, so Near.
            format.Alignment = If((align And &H111) <> 0, StringAlignment.Near, If((align And &H222) <> 0, StringAlignment.Center, StringAlignment.Far))
            format.LineAlignment = If(align < 16, StringAlignment.Near, If(align < 256, StringAlignment.Center, StringAlignment.Far))
            Dim fore As New SolidBrush(mypan.ForeColor)
            gr.DrawString(mypan.Text, mypan.Font, fore, rect, format)
            fore.Dispose()

        Next
        gr.Dispose()
        format.Dispose()

        MenuPicPanel.BackgroundImage = bm
        If old IsNot Nothing Then old.Dispose()
        ' Form load passes False, which draws the picture without forcing a repaint.
        If refresh Then MenuPicPanel.Refresh()

    End Sub

    ''' <summary>
    ''' Applies the four position fields to the current label. check_ctrl then clamps it to the menu
    ''' and writes the clamped values back into the fields.
    ''' </summary>
    Private Sub NumericUpDown_mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles label_left.MouseUp, _
                                                                                                                      label_top.MouseUp, _
                                                                                                                      label_width.MouseUp, _
                                                                                                                      label_height.MouseUp

        If lastlabel Is Nothing Then Return
        lastlabel.Left = Convert.ToInt32(label_left.Value)
        lastlabel.Top = Convert.ToInt32(label_top.Value)
        lastlabel.Width = Convert.ToInt32(label_width.Value)
        lastlabel.Height = Convert.ToInt32(label_height.Value)
        check_ctrl()
        hilight_cntrl()
        draw_background(True)

    End Sub
#End Region

#Region " text box test changed"

    ''' <summary>
    ''' Writes through lastmenuitem rather than lastlabel's Tag, so it relies on the two being in
    ''' step.
    ''' </summary>
    Private Sub Title_tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Title_tb.TextChanged

        If lastlabel Is Nothing Then Return
        lastlabel.Text = Title_tb.Text
        lastmenuitem.Mtitle = Title_tb.Text
        SaveMenuItems()

    End Sub

    ''' <summary>
    ''' The trimmed name becomes the text of list entry 0, the menu's own entry, and replaces the
    ''' box's text, so spaces around it are removed.
    ''' </summary>
    Private Sub MenuName_tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuName_tb.TextChanged

        menuname = Trim(MenuName_tb.Text)
        ListView1.Items(0).Text = menuname
        MenuName_tb.Text = menuname

    End Sub

#End Region

#Region " set bgcolor m"

    ''' <summary>
    ''' The dialog starts from the swatch colour. The swatch keeps the chosen colour opaque, while
    ''' the label gets it with an alpha of the field value times 255, where 1 gives 255.
    ''' </summary>
    Private Sub bgcolor_label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bgcolor_label.Click

        Dim newcolor As New ColorDialog

        newcolor.Color = bgcolor_label.BackColor
        If newcolor.ShowDialog() = DialogResult.OK Then

            bgcolor_label.BackColor = newcolor.Color
            lastlabel.BackColor = Color.FromArgb(bg_alpha.Value * 255, newcolor.Color.R, newcolor.Color.G, newcolor.Color.B)
            draw_background(True)

        End If
        newcolor.Dispose()

    End Sub

    Private Sub fgcolor_label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fgcolor_label.Click

        Dim newcolor As New ColorDialog

        newcolor.Color = fgcolor_label.BackColor
        If newcolor.ShowDialog() = DialogResult.OK Then

            fgcolor_label.BackColor = newcolor.Color
            lastlabel.ForeColor = Color.FromArgb(fg_alpha.Value * 255, newcolor.Color.R, newcolor.Color.G, newcolor.Color.B)
            ' The outline pen uses the fore colour, so the outlines are redrawn as well.
            hilight_cntrl()
            draw_background(True)
        End If

        newcolor.Dispose()

    End Sub

    ''' <summary>
    ''' Rebuilds both label colours from the swatches' red, green and blue and the two alpha fields,
    ''' so a change to either field reapplies both.
    ''' </summary>
    Private Sub NumericUpDownAlpha_mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bg_alpha.MouseUp, _
                                                                                                                            fg_alpha.MouseUp


        If lastlabel Is Nothing Then Return

        lastlabel.BackColor = Color.FromArgb(bg_alpha.Value * 255, bgcolor_label.BackColor.R, bgcolor_label.BackColor.G, bgcolor_label.BackColor.B)
        lastlabel.ForeColor = Color.FromArgb(fg_alpha.Value * 255, fgcolor_label.BackColor.R, fgcolor_label.BackColor.G, fgcolor_label.BackColor.B)
        draw_background(True)

    End Sub

    ''' <summary>
    ''' Same as the mouse-up handler, but only on Enter, so typing a value does not apply it on
    ''' every keystroke.
    ''' </summary>
    Private Sub NumericUpDownAlpha_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bg_alpha.KeyUp, _
                                                                                                                       fg_alpha.KeyUp
        If lastlabel Is Nothing Then Return

        If e.KeyCode = Keys.Enter Then

            lastlabel.BackColor = Color.FromArgb(bg_alpha.Value * 255, bgcolor_label.BackColor.R, bgcolor_label.BackColor.G, bgcolor_label.BackColor.B)
            lastlabel.ForeColor = Color.FromArgb(fg_alpha.Value * 255, fgcolor_label.BackColor.R, fgcolor_label.BackColor.G, fgcolor_label.BackColor.B)
            draw_background(True)

        End If
    End Sub

#End Region

    ''' <summary>
    ''' Turns on double-buffered painting, then reads the editor settings from the registry. It
    ''' writes default colours back when none are stored and asks for the base path when it is
    ''' missing.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim forcemenu As String
        Dim colorvalue As Integer
        Dim myreg As String

        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Application.EnableVisualStyles()

        ItemColorRandomFore = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Mohaa Menu Editor\", "ItemColorRandomFore", "false")
        ItemColorRandomBack = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Mohaa Menu Editor\", "ItemColorRandomBack", "false")

        ' GetValue with no default gives Nothing, which becomes 0 in the Integer, so 0 is taken as
        ' missing. A stored 0 is treated the same way and replaced by the default.
        colorvalue = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Mohaa Menu Editor\", "ItemBackColor", Nothing)
        If colorvalue <> 0 Then
            ItemBackColor = Color.FromArgb(colorvalue)
        Else
            ItemBackColor = Color.DodgerBlue
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Mohaa Menu Editor\", "ItemBackColor", ItemBackColor.ToArgb())
        End If

        colorvalue = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Mohaa Menu Editor\", "ItemForeColor", Nothing)
        If colorvalue <> 0 Then
            ItemForeColor = Color.FromArgb(colorvalue)
        Else
            ItemForeColor = Color.Yellow
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Mohaa Menu Editor\", "ItemForeColor", ItemForeColor.ToArgb())
        End If

        MenuStrip1.ImageScalingSize = New Size(0, 0)
        ' The menu back colour takes Button2's red, green and blue with alpha 0, fully
        ' transparent.
        MenuBack.BackColor = Color.FromArgb(0, Button2.BackColor.R, Button2.BackColor.G, Button2.BackColor.B)

        myreg = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Mohaa Menu Editor\", "basepath", Nothing)
        If myreg Is Nothing Then
            mohaabasepath()
        Else
            basepath = myreg
        End If

        ' Force on menu defaults to on; any stored value other than "on" turns clamping off.
        forcemenu = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Mohaa Menu Editor", "ForceOnMenu", "on")
        If forcemenu = "on" Then
            control_ck = True
        Else
            control_ck = False
        End If

        renderscale = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Mohaa Menu Editor\", "renderscale", 1)
        load_fonts()
        ' NumericUpDown7 drew the menu picture before the panel had its size and colour.
        draw_background(False)

        ' Mono's spin buttons raise no MouseUp on their field, as Windows' do, so the value is
        ' applied from their own MouseClick. Mono raises KeyUp on the field's text box alone, so
        ' Enter is taken from there.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            For Each field As NumericUpDown In {label_left, label_top, label_width, label_height}
                AddHandler field.Controls(0).MouseClick, AddressOf NumericUpDown_mouseup
                AddHandler field.Controls(1).KeyUp, AddressOf NumericUpDown_KeyUp
            Next
            AddHandler bg_alpha.Controls(0).MouseClick, AddressOf NumericUpDownAlpha_mouseup
            AddHandler fg_alpha.Controls(0).MouseClick, AddressOf NumericUpDownAlpha_mouseup
            AddHandler bg_alpha.Controls(1).KeyUp, AddressOf NumericUpDownAlpha_KeyUp
            AddHandler fg_alpha.Controls(1).KeyUp, AddressOf NumericUpDownAlpha_KeyUp
        End If

    End Sub

    ''' <summary>
    ''' Asks the user for the base folder. The browser starts at the main folder under another
    ''' registry path when that value exists, and otherwise at c:\. A chosen folder is saved; on
    ''' cancel basepath becomes c:\ without saving, so the question comes again at the next start.
    ''' Fonts are then loaded from the result.
    ''' </summary>
    Private Sub mohaabasepath()

        Dim myreg As String
        Dim folderBrowser As New FolderBrowserDialog
        myreg = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\2015\MOHAA", "basepath", Nothing)
        If myreg IsNot Nothing Then
            folderBrowser.SelectedPath = myreg & "\main"
        Else

            folderBrowser.SelectedPath = "c:\"

        End If
        MsgBox("     Please Select the basepath for the editor " & vbCrLf & vbCrLf & _
               "Example: C:\Program Files\EA GAMES\MOHAA\main     ", MsgBoxStyle.Question)

        If folderBrowser.ShowDialog() = DialogResult.OK Then
            basepath = folderBrowser.SelectedPath
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Mohaa Menu Editor\", "basepath", folderBrowser.SelectedPath)
        Else
            basepath = "c:\"
        End If
        load_fonts()
    End Sub

    ''' <summary>
    ''' Adds the name of each file directly in the fonts folder under basepath to both font lists;
    ''' nothing is added when the folder is missing.
    ''' </summary>
    Private Sub load_fonts()

        Dim fn As String

        If My.Computer.FileSystem.DirectoryExists(basepath + "\fonts") Then

            For Each foundFile As String In My.Computer.FileSystem.GetFiles(basepath + "\fonts")

                ' Only the last path segment is kept, split at "\" or at the "/" of Mono's paths,
                ' and a ".RitualFont" ending is removed from it. Example:
                ' "C:\game\main\fonts\facfont-20.RitualFont" gives "facfont-20".
                ' Replace is case-sensitive here, and files with other endings are added under
                ' their full name.
                Dim file() As String = foundFile.Split("\/", 20, StringSplitOptions.RemoveEmptyEntries)
                fn = Replace(file(file.GetUpperBound(0)), ".RitualFont", "")
                TextEdit.ComboBox1.Items.Add(fn)
                Gfont_cb.Items.Add(fn)

            Next

        End If

    End Sub

    ''' <summary>
    ''' Clamps items to the menu and shows the current label's bounds in the position fields. It
    ''' returns Nothing in every case and does nothing without a current label.
    ''' </summary>
    Public Function check_ctrl()


        If lastlabel IsNot Nothing Then


            If control_ck Then


                ' Each panel child is checked. While loading, the first item out of bounds asks
                ' whether to turn force-on-menu off, and checkask stops the question from
                ' repeating.
                For Each mylabel As System.Windows.Forms.Control In MenuPicPanel.Controls

                    If loading And checkask = False And ((mylabel.Width > MenuWidth.Value) Or (mylabel.Height > MenuHeight.Value) Or (mylabel.Top + mylabel.Height > MenuHeight.Value) Or (mylabel.Left + mylabel.Width > MenuWidth.Value)) Then
                        checkask = True
                        Dim res As MsgBoxResult
                        res = MsgBox("Force on menu is enabled and one or more items exceed menu limits" & vbCrLf & vbCrLf & "Do you want to disable it?", MsgBoxStyle.YesNo, " Force on menu alert")

                        If res = vbYes Then
                            Preferences.CheckBox1.CheckState = CheckState.Unchecked
                            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Mohaa Menu Editor\", "ForceOnMenu", "off")
                            control_ck = False
                            MsgBox("Force on menu option has been disabled" & vbCrLf & vbCrLf & "Select Preferences if you want to enable it again", MsgBoxStyle.Information, " Force on menu alert")
                            ' After a Yes the method returns at once: nothing is clamped and the
                            ' fields are not updated.
                            Return Nothing


                        End If
                    End If

                    ' Size is capped first, so the later shifts of the right and bottom edges
                    ' cannot push the position below 0. Example: on a menu 640 wide, a label 700
                    ' wide at left 20 becomes 640 wide and then moves to left 0.
                    If mylabel.Width > MenuWidth.Value Then
                        mylabel.Width = MenuWidth.Value

                    End If

                    If mylabel.Height > MenuHeight.Value Then
                        mylabel.Height = MenuHeight.Value
                    End If

                    ' A size below 1 is raised to 1, and a negative position is raised to 0.
                    If mylabel.Width < 1 Then
                        mylabel.Width = 1
                    End If

                    If mylabel.Height < 1 Then
                        mylabel.Height = 1
                    End If
                    If mylabel.Top < 0 Then
                        mylabel.Top = 0
                    End If

                    If mylabel.Left < 0 Then
                        mylabel.Left = 0
                    End If


                    If mylabel.Top + mylabel.Height > MenuHeight.Value Then
                        mylabel.Top = MenuHeight.Value - mylabel.Height


                    End If


                    ' Example: with menu width 640, a label at left 600 with width 100 ends at
                    ' 700, so it moves to left 540.
                    If mylabel.Left + mylabel.Width > MenuWidth.Value Then

                        mylabel.Left = MenuWidth.Value - mylabel.Width


                    End If

                Next

                draw_background(True)
            End If

            ' These run even when clamping is off, so the fields always follow the current label.
            label_left.Value = lastlabel.Left
            label_top.Value = lastlabel.Top
            label_width.Value = lastlabel.Width
            label_height.Value = lastlabel.Height
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Resizes the panel to the menu size, clamps the items to it again, and repaints only once an
    ''' item exists.
    ''' </summary>
    Private Sub MenuWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuWidth.ValueChanged, _
                                                                                                           MenuHeight.ValueChanged
        MenuPicPanel.Width = MenuWidth.Value
        MenuPicPanel.Height = MenuHeight.Value
        check_ctrl()
        menu_align()
        If lastlabel IsNot Nothing Then

            draw_background(True)

        End If


    End Sub

    ''' <summary>
    ''' Sets the alpha of the panel colour to the field value times 255, keeping its red, green and
    ''' blue.
    ''' </summary>
    Private Sub NumericUpDown7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown7.ValueChanged

        MenuPicPanel.BackColor = Color.FromArgb(NumericUpDown7.Value * 255, MenuPicPanel.BackColor.R, MenuPicPanel.BackColor.G, MenuPicPanel.BackColor.B)
        ' The menu picture is filled with this colour, so it is drawn again.
        draw_background(True)

    End Sub

End Class
