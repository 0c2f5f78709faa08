' Event handlers and helpers that turn menu, toolbar and keyboard actions into changes on the menu
' being edited and on its items. Each item is a Label on MenuPicPanel whose Tag holds a Menuitem.
' ListView1 row 0 is the menu itself, and rows 1 onward each hold an item's Label in their Tag, in
' stacking order. The handlers share sel_items (its first element is Nothing when nothing is
' selected), lastlabel and lastmenuitem (the item shown in the item panel), key_allow and loading.
' Most item edits store the value in lastmenuitem, call SaveMenuItems, adjust the label and end
' with draw_background(True). open_menu and save_menu read and write the .urc text through
' urc_words, read_color, urc_color and urc_lines.
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Data
Imports Microsoft.Win32

Partial Public Class MME_form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Button1 picks the menu picture's colour and Button2 the colour behind it. The dialog opens
    ''' on the panel's current colour. Only the dialog's RGB is used: the alpha comes from the
    ''' matching NumericUpDown, while the button itself shows the colour fully opaque.
    ''' </summary>
    Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click
        Dim newcolor As New ColorDialog 'get background color
        If sender.Equals(Button1) Then 'set colors to current
            newcolor.Color = MenuPicPanel.BackColor
        Else
            newcolor.Color = MenuBack.BackColor
        End If

        If newcolor.ShowDialog = Windows.Forms.DialogResult.OK Then
            If sender.name = "Button1" Then 'menu colorr
                Button1.BackColor = newcolor.Color
                ' The alpha box holds a fraction from 0 to 1. For example, 0.5 gives 127.5, which
                ' Convert.ToInt32 rounds to the even value 128.
                MenuPicPanel.BackColor = Color.FromArgb(Convert.ToInt32(NumericUpDown7.Value * 255), newcolor.Color.R, newcolor.Color.G, newcolor.Color.B)
                draw_background(True)
            Else
                Button2.BackColor = newcolor.Color
                ' The picture is cleared so that the new colour is what shows.
                MenuBack.BackgroundImage = Nothing
                MenuBack.BackColor = Color.FromArgb(Convert.ToInt32(NumericUpDown12.Value * 255), newcolor.Color.R, newcolor.Color.G, newcolor.Color.B)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only Enter applies the boxes, and all four are applied together. Other keys, including the
    ''' arrows inside a box, change only the box's value, not the label.
    ''' </summary>
    Private Sub NumericUpDown_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles label_left.KeyUp, label_top.KeyUp, label_width.KeyUp, label_height.KeyUp 'size/pos
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            lastlabel.Left = Convert.ToInt32(label_left.Value)
            lastlabel.Top = Convert.ToInt32(label_top.Value)
            lastlabel.Width = Convert.ToInt32(label_width.Value)
            lastlabel.Height = Convert.ToInt32(label_height.Value)
            check_ctrl()
            hilight_cntrl()
            draw_background(True)
        End If
    End Sub

    Private Sub MenuAlign_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAlign_cb.SelectedIndexChanged 'move the menupic to the correct location based on alignment
        menu_align()
    End Sub

    ''' <summary>
    ''' Places MenuPicPanel inside MenuBack by the alignment text. For example, with MenuBack at
    ''' 640x480 and the panel at 320x240, "centerx centery" gives Top (480-240)/2 = 120 and Left
    ''' (640-320)/2 = 160. CInt rounds halves to even, so 120.5 becomes 120. A text that is not
    ''' listed leaves the panel where it is.
    ''' </summary>
    Private Sub menu_align()
        Select Case MenuAlign_cb.Text
            Case "centerx centery"
                MenuPicPanel.Top = CInt((MenuBack.Height - MenuPicPanel.Height) / 2)
                MenuPicPanel.Left = CInt((MenuBack.Width - MenuPicPanel.Width) / 2)
            ' The bare "bottom" and the "middle" spelling are placed the same as "centerx bottom",
            ' and likewise for top, left and right below.
            Case "centerx bottom", "bottom", "middle bottom"
                MenuPicPanel.Top = MenuBack.Height - MenuPicPanel.Height
                MenuPicPanel.Left = CInt((MenuBack.Width / 2) - (MenuPicPanel.Width / 2))
            Case "centerx top", "top", "middle top"
                MenuPicPanel.Top = 0
                MenuPicPanel.Left = CInt((MenuBack.Width / 2) - (MenuPicPanel.Width / 2))
            Case "left top"
                MenuPicPanel.Left = 0
                MenuPicPanel.Top = 0
            Case "left bottom"
                MenuPicPanel.Left = 0
                MenuPicPanel.Top = MenuBack.Height - MenuPicPanel.Height
            Case "left centery", "left"
                MenuPicPanel.Left = 0
                MenuPicPanel.Top = CInt((MenuBack.Height - MenuPicPanel.Height) / 2)
            Case "right top"
                MenuPicPanel.Top = 0
                MenuPicPanel.Left = MenuBack.Width - MenuPicPanel.Width
            Case "right bottom"
                MenuPicPanel.Left = MenuBack.Width - MenuPicPanel.Width
                MenuPicPanel.Top = MenuBack.Height - MenuPicPanel.Height
            Case "right centery", "right"
                MenuPicPanel.Left = MenuBack.Width - MenuPicPanel.Width
                MenuPicPanel.Top = CInt((MenuBack.Height - MenuPicPanel.Height) / 2)
        End Select
    End Sub

    Private Sub NumericUpDown12_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown12.ValueChanged
        ' Keeps MenuBack's RGB and replaces only the alpha. For example, 0.25 gives 63.75, which
        ' rounds to 64.
        MenuBack.BackColor = Color.FromArgb(Convert.ToInt32(NumericUpDown12.Value * 255), MenuBack.BackColor.R, MenuBack.BackColor.G, MenuBack.BackColor.B)
    End Sub

    ''' <summary>
    ''' While key_allow is set, each arrow moves every selected, unlocked item by one pixel. With
    ''' Alt held, the arrow resizes the item instead. Delete removes the selection. Locked items are
    ''' skipped, but the rest of the selection still moves.
    ''' </summary>
    Sub Form1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If key_allow Then
            If (e.KeyCode = Windows.Forms.Keys.Up Or e.KeyCode = Windows.Forms.Keys.Down Or e.KeyCode = Windows.Forms.Keys.Left Or e.KeyCode = Windows.Forms.Keys.Right) AndAlso sel_items(0) IsNot Nothing Then
                ' The Alt test reads the live keyboard state, not the event's modifiers. Up
                ' shrinks the height and Right widens by one pixel, while the top-left corner
                ' stays put.
                If My.Computer.Keyboard.AltKeyDown Then 'resize labels
                    For Each piece As System.Windows.Forms.Label In sel_items
                        Dim mentry As Menuitem = CType(piece.Tag, Menuitem)
                        If mentry.Mlocked = False Then
                            If e.KeyCode = Windows.Forms.Keys.Up Then piece.Height -= 1
                            If e.KeyCode = Windows.Forms.Keys.Down Then piece.Height += 1
                            If e.KeyCode = Windows.Forms.Keys.Left Then piece.Width -= 1
                            If e.KeyCode = Windows.Forms.Keys.Right Then piece.Width += 1
                        End If
                    Next
                Else 'move label pos
                    For Each piece As System.Windows.Forms.Label In sel_items
                        Dim mentry As Menuitem = CType(piece.Tag, Menuitem)
                        If mentry.Mlocked = False Then
                            If e.KeyCode = Windows.Forms.Keys.Up Then piece.Top -= 1
                            If e.KeyCode = Windows.Forms.Keys.Down Then piece.Top += 1
                            If e.KeyCode = Windows.Forms.Keys.Left Then piece.Left -= 1
                            If e.KeyCode = Windows.Forms.Keys.Right Then piece.Left += 1
                        End If
                    Next
                End If

                ' The same order as after the size boxes and a new item: check_ctrl, then
                ' hilight_cntrl, then a redraw with outlines.
                check_ctrl()
                hilight_cntrl()
                draw_background(True)
            End If

            If e.KeyCode = Windows.Forms.Keys.Delete Then
                DeleteMenuItem()
                draw_background(True)
            End If
            ' Marks every key handled while key_allow is set, not only arrows and Delete.
            e.Handled = True
        End If
    End Sub

    ' The keys move and delete items only while the pointer is over the canvas or the list, so
    ' that typing in a field is never taken as a move or a delete.
    Private Sub key_allowed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuPicPanel.MouseEnter, MenuBack.MouseEnter, Panel1.MouseEnter, ListView1.MouseEnter
        key_allow = True
    End Sub

    ''' <summary>
    ''' Leaving any of the four canvas areas, or the pointer touching any listed field, label or the
    ''' menu strip, clears key_allow. A control that is not in this list leaves the flag as it was.
    ''' </summary>
    Private Sub key_notallowed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuPicPanel.MouseLeave, MenuBack.MouseLeave, Panel1.MouseLeave, ListView1.MouseLeave, _
        Button1.MouseEnter, Button1.MouseLeave, Button2.MouseEnter, Button2.MouseLeave, CheckBox1.MouseEnter, CheckBox1.MouseLeave, CheckBox2.MouseEnter, CheckBox2.MouseLeave, _
        Cmd_tb.MouseEnter, Cmd_tb.MouseLeave, Gfont_cb.MouseEnter, Gfont_cb.MouseLeave, ItemPanel.MouseEnter, ItemPanel.MouseLeave, _
        Label1.MouseEnter, Label1.MouseLeave, Label2.MouseEnter, Label2.MouseLeave, Label3.MouseEnter, Label3.MouseLeave, Label4.MouseEnter, Label4.MouseLeave, _
        Label5.MouseEnter, Label5.MouseLeave, Label6.MouseEnter, Label6.MouseLeave, Label7.MouseEnter, Label7.MouseLeave, Label9.MouseEnter, Label9.MouseLeave, _
        Label10.MouseEnter, Label10.MouseLeave, Label12.MouseEnter, Label12.MouseLeave, Label13.MouseEnter, Label13.MouseLeave, Label14.MouseEnter, Label14.MouseLeave, _
        Label15.MouseEnter, Label15.MouseLeave, Label16.MouseEnter, Label16.MouseLeave, Label17.MouseEnter, Label17.MouseLeave, Label18.MouseEnter, Label18.MouseLeave, _
        Label19.MouseEnter, Label19.MouseLeave, Label20.MouseEnter, Label20.MouseLeave, Label21.MouseEnter, Label21.MouseLeave, Label22.MouseEnter, Label22.MouseLeave, _
        Label23.MouseEnter, Label23.MouseLeave, Label24.MouseEnter, Label24.MouseLeave, Label25.MouseEnter, Label25.MouseLeave, Label26.MouseEnter, Label26.MouseLeave, _
        Label27.MouseEnter, Label27.MouseLeave, Label28.MouseEnter, Label28.MouseLeave, Label29.MouseEnter, Label29.MouseLeave, Label30.MouseEnter, Label30.MouseLeave, _
        Label31.MouseEnter, Label31.MouseLeave, Label32.MouseEnter, Label32.MouseLeave, Label33.MouseEnter, Label33.MouseLeave, _
        LabelBorder_cb.MouseEnter, LabelBorder_cb.MouseLeave, MenuAlign_cb.MouseEnter, MenuAlign_cb.MouseLeave, MenuBorder_cb.MouseEnter, MenuBorder_cb.MouseLeave, _
        MenuInfoPanel.MouseEnter, MenuInfoPanel.MouseLeave, MenuName_tb.MouseEnter, MenuName_tb.MouseLeave, MenuStrip1.MouseEnter, MenuStrip1.MouseLeave, _
        RichTextBox2.MouseEnter, RichTextBox2.MouseLeave, TextAlign_cb.MouseEnter, TextAlign_cb.MouseLeave, Title_tb.MouseEnter, Title_tb.MouseLeave, _
        bgcolor_label.MouseEnter, bgcolor_label.MouseLeave, class_cb.MouseEnter, class_cb.MouseLeave, cvar_tb.MouseEnter, cvar_tb.MouseLeave, _
        direction_cb.MouseEnter, direction_cb.MouseLeave, fgcolor_label.MouseEnter, fgcolor_label.MouseLeave, label_textbox.MouseEnter, label_textbox.MouseLeave, _
        name_tb.MouseEnter, name_tb.MouseLeave
        key_allow = False
    End Sub

    ' Mono takes Alt with an arrow key for moving the focus before the form's KeyDown sees it, so
    ' the sizing keys are handed to Form1_KeyDown here.
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' arrow is the key without modifiers. Keys.Left, Up, Right and Down are the consecutive
        ' values 37 to 40, so the range test covers exactly the four arrows. The modifiers must
        ' equal Alt alone, so Alt+Shift+arrow is not taken here.
        Dim arrow As Keys = keyData And Keys.KeyCode
        If key_allow AndAlso (keyData And Keys.Modifiers) = Keys.Alt AndAlso arrow >= Keys.Left AndAlso arrow <= Keys.Down Then
            ' KeyEventArgs.KeyCode strips the Alt flag, so Form1_KeyDown sees the bare arrow.
            ' Returning True keeps the key from any further handling.
            Form1_KeyDown(Me, New KeyEventArgs(keyData))
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub DeleteItemToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteItemToolStripMenuItem.Click
        DeleteMenuItem()
        draw_background(True)
    End Sub

    ''' <summary>
    ''' Gives every selected item the chosen picture as its background and records it as a shader
    ''' line in each item's text.
    ''' </summary>
    Private Sub SelectImageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectImageToolStripMenuItem.Click 'background for label
        ' Nothing happens when the menu has no items yet, or none is selected.
        If MenuPicPanel.Controls.Count = 0 Or sel_items(0) Is Nothing Then
            Exit Sub
        End If

        Dim image_dialog As New OpenFileDialog


        image_dialog.Filter = "image files (*.tga)(*.jpg)|*.tga;*.jpg"
        image_dialog.InitialDirectory = basepath & "\textures"

        If image_dialog.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        ' One Bitmap is loaded and shared by all the selected labels.
        Dim bmp As Bitmap = DevIL.DevIL.LoadBitmap(image_dialog.FileName)
        ' Rotate180FlipX is the same as a vertical flip. It applies to names ending in ".tga", in
        ' any case.
        If image_dialog.FileName.EndsWith(".tga", StringComparison.OrdinalIgnoreCase) Then
            bmp.RotateFlip(RotateFlipType.Rotate180FlipX)
        End If
        ' null_shader ends up True when an existing shader line was replaced for the current item,
        ' and False when a new line must be appended.
        Dim null_shader As Boolean

        For Each piece As System.Windows.Forms.Label In sel_items
            Dim mentry As Menuitem = CType(piece.Tag, Menuitem)
            piece.BackgroundImageLayout = ImageLayout.Stretch
            piece.BackgroundImage = bmp
            null_shader = False

            ' A TextBox is used only to split the text into lines and to join them back together.
            Dim mtext As New TextBox
            mtext.Text = mentry.Mboxtext
            Dim strArry As String() = mtext.Lines
            Dim linetxt As String = image_dialog.FileName
            ' Makes the path relative to basepath and uses forward slashes. For example, basepath
            ' "C:\g\main" and file "C:\g\main\textures\m\bg.tga" give: shader  "textures/m/bg.tga"
            ' (with a trailing space). Both are compared with forward slashes, since Mono's paths
            ' mix them with the backslashes of basepath & "\textures".
            linetxt = Replace(Replace(linetxt, "\", "/"), Replace(basepath, "\", "/") & "/", "")
            linetxt = "shader  """ & linetxt & """ "

            ' Every line that starts with "shader" (case-sensitive) is replaced, so two such lines
            ' both receive the new path.
            For x As Integer = 0 To strArry.GetUpperBound(0)
                If strArry(x).StartsWith("shader") Then
                    strArry(x) = linetxt
                    null_shader = True
                End If
            Next x
            If null_shader Then
                mtext.Lines = strArry
            Else
                ' Appended after a CRLF. If the text was empty, it now starts with a blank line,
                ' which urc_lines drops on save.
                mtext.Text += vbCrLf + linetxt
            End If


            mentry.Mboxtext = mtext.Text

            piece.Tag = mentry
        Next

        ' The item panel is refreshed from lastlabel so that its fields show the new text.
        ItemPanel_update(lastlabel)
        draw_background(True)
    End Sub

    ''' <summary>
    ''' Hides the selected items. They stay in the list and are still saved.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If sel_items(0) Is Nothing Then Exit Sub
        For Each piece As System.Windows.Forms.Label In sel_items
            piece.Visible = False
            draw_background(True)
        Next
    End Sub

    ''' <summary>
    ''' Shows every item on MenuPicPanel, selected or not. The loop variable is a Label, so each
    ''' control on the panel must be one.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim piece As System.Windows.Forms.Label
        For Each piece In MenuPicPanel.Controls
            piece.Visible = True
            draw_background(True)
        Next
    End Sub

    Private Sub showitems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles showitems.Click
        If sel_items(0) Is Nothing Then Exit Sub
        For Each piece As System.Windows.Forms.Label In sel_items
            piece.Visible = True
            draw_background(True)
        Next
    End Sub

    ''' <summary>
    ''' Moves lastmenuitem's row to just after the menu row and the label to the back. For example,
    ''' rows [menu, A, B, C] with C as lastmenuitem become [menu, C, A, B]. This relies on
    ''' lastmenuitem.Mitem being lastlabel's row.
    ''' </summary>
    Private Sub SendToBackToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SendToBackToolStripMenuItem.Click
        If lastlabel Is Nothing Then
            Exit Sub
        End If

        ' ListView1 order mirrors the stacking order. An item can belong to only one ListView at a
        ' time, so each item is removed before it is added to temp. The loops go over copies of
        ' the lists, since Mono's enumerators skip what is removed under them.
        Dim temp As New ListView
        Dim itm As ListViewItem = ListView1.Items.Item(0)
        ListView1.Items.Remove(itm)
        temp.Items.Add(itm)
        itm = lastmenuitem.Mitem
        ListView1.Items.Remove(itm)
        temp.Items.Add(itm)
        For Each itm In ListView1.Items.Cast(Of ListViewItem).ToArray
            ListView1.Items.Remove(itm)
            temp.Items.Add(itm)
        Next
        ListView1.Items.Clear()
        For Each itm In temp.Items.Cast(Of ListViewItem).ToArray
            temp.Items.Remove(itm)
            ListView1.Items.Add(itm)
        Next

        lastlabel.SendToBack()
        temp.Dispose()
        draw_background(True)
    End Sub

    ''' <summary>
    ''' Moves lastmenuitem's row to the end and the label to the front. For example, [menu, A, B, C]
    ''' with A selected becomes [menu, B, C, A]. The menu row stays first because only the chosen
    ''' row changes place.
    ''' </summary>
    Private Sub BringToFrontToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BringToFrontToolStripMenuItem.Click
        If lastlabel Is Nothing Then
            Exit Sub
        End If

        Dim temp As New ListView
        Dim itm As ListViewItem = lastmenuitem.Mitem

        For Each listitm As ListViewItem In ListView1.Items.Cast(Of ListViewItem).ToArray
            If Not listitm.Equals(itm) Then
                ListView1.Items.Remove(listitm)
                temp.Items.Add(listitm)
            End If
        Next
        ListView1.Items.Remove(itm)
        temp.Items.Add(itm)

        ListView1.Items.Clear()
        For Each itm In temp.Items.Cast(Of ListViewItem).ToArray
            temp.Items.Remove(itm)
            ListView1.Items.Add(itm)
        Next

        lastlabel.BringToFront()
        temp.Dispose()
        draw_background(True)
    End Sub

    ''' <summary>
    ''' Every change to the box writes the whole text into Mboxtext and saves. This is the text that
    ''' the shader commands and save_menu work on.
    ''' </summary>
    Private Sub label_textbox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles label_textbox.TextChanged
        lastmenuitem.Mboxtext = label_textbox.Text
        SaveMenuItems()
    End Sub

    Private Sub Cmd_tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_tb.TextChanged
        If lastlabel Is Nothing Then
            Exit Sub
        End If

        lastmenuitem.Mcmd = Cmd_tb.Text
        SaveMenuItems()
    End Sub

    Private Sub cvar_tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cvar_tb.TextChanged
        If lastlabel Is Nothing Then
            Exit Sub
        End If

        lastmenuitem.Mcvar = cvar_tb.Text
        SaveMenuItems()
    End Sub

    Private Sub LabelBorder_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelBorder_cb.SelectedIndexChanged
        If lastlabel Is Nothing Then
            Exit Sub
        End If

        ' Mborder keeps the text exactly as chosen. The label shows only an approximation: RAISED
        ' as a single line, and both 3D_BORDER and INDENT_BORDER as Fixed3D. Any other text leaves
        ' the border as it was.
        lastmenuitem.Mborder = LabelBorder_cb.Text
        SaveMenuItems()

        Select Case LabelBorder_cb.Text
            Case "NONE"
                lastlabel.BorderStyle = BorderStyle.None
            Case "RAISED"
                lastlabel.BorderStyle = BorderStyle.FixedSingle
            Case "3D_BORDER", "INDENT_BORDER"
                lastlabel.BorderStyle = BorderStyle.Fixed3D
        End Select
    End Sub

    Private Sub class_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles class_cb.SelectedIndexChanged
        If lastlabel Is Nothing Then
            Exit Sub
        End If

        ' The class is stored even for a locked item. Only the icon change is skipped, so the lock
        ' icon stays.
        lastmenuitem.Mclass = class_cb.Text
        SaveMenuItems()

        If lastmenuitem.Mlocked Then
            Exit Sub
        End If

        show_class_image(lastmenuitem)
    End Sub

    ''' <summary>
    ''' Maps a class to its icon, 1 to 11, in ListView1's images. Index 12 is the lock set by
    ''' ItemLock. A class that is not listed leaves the icon unchanged.
    ''' </summary>
    Private Sub show_class_image(ByVal menuitem As Menuitem)
        Select Case menuitem.Mclass
            Case "Label"
                menuitem.Mitem.ImageIndex = 1
            Case "Button"
                menuitem.Mitem.ImageIndex = 2
            Case "CheckBox"
                menuitem.Mitem.ImageIndex = 3
            Case "Field"
                menuitem.Mitem.ImageIndex = 4
            Case "List"
                menuitem.Mitem.ImageIndex = 5
            Case "ListBox"
                menuitem.Mitem.ImageIndex = 6
            Case "Slider"
                menuitem.Mitem.ImageIndex = 7
            Case "PulldownMenuContainer"
                menuitem.Mitem.ImageIndex = 8
            Case "FakkBindList"
                menuitem.Mitem.ImageIndex = 9
            Case "FakkLoadGameClass"
                menuitem.Mitem.ImageIndex = 10
            Case "LANGameClass"
                menuitem.Mitem.ImageIndex = 11
        End Select
    End Sub

    ''' <summary>
    ''' Typing stores the name only. The font itself is applied in Gfont_cb_SelectedIndexChanged.
    ''' </summary>
    Private Sub Gfont_cb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gfont_cb.TextChanged
        If lastlabel Is Nothing Then
            Exit Sub
        End If

        lastmenuitem.Mgfont = Gfont_cb.Text
        SaveMenuItems()
    End Sub

    Private Sub TextAlign_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextAlign_cb.SelectedIndexChanged
        If lastlabel Is Nothing Then
            Exit Sub
        End If

        ' The stored text is what gets saved. The label is always centred vertically, and a text
        ' that is not listed leaves its alignment as it was.
        lastmenuitem.MtextAlign = TextAlign_cb.Text
        SaveMenuItems()

        Select Case TextAlign_cb.Text
            Case "left"
                lastlabel.TextAlign = ContentAlignment.MiddleLeft
            Case "right"
                lastlabel.TextAlign = ContentAlignment.MiddleRight
            Case "centerx"
                lastlabel.TextAlign = ContentAlignment.MiddleCenter
        End Select
        draw_background(True)
    End Sub

    ''' <summary>
    ''' The menu's border is not stored here. save_menu writes MenuBorder_cb.Text directly.
    ''' </summary>
    Private Sub MenuBorder_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuBorder_cb.SelectedIndexChanged
        Select Case MenuBorder_cb.Text
            Case "NONE"
                MenuPicPanel.BorderStyle = BorderStyle.None
            Case "RAISED"
                MenuPicPanel.BorderStyle = BorderStyle.FixedSingle
            Case "3D_BORDER", "INDENT_BORDER"
                MenuPicPanel.BorderStyle = BorderStyle.Fixed3D
        End Select

    End Sub

    Private Sub FontsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontsToolStripMenuItem.Click
        TextEdit.ShowDialog()
    End Sub

    Private Sub PreferencesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferencesToolStripMenuItem.Click
        ' Values are taken only when the dialog ends with OK. basepath is the root for the file
        ' dialogs and for shader paths, and renderscale is the zoom used by Render.
        If Preferences.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' The item colours are read again by new_label for each new item.
        control_ck = Preferences.CheckBox1.Checked
        basepath = Preferences.TextBox1.Text
        renderscale = Preferences.NumericUpDown1.Value
        check_ctrl()
    End Sub

    Private Sub Gfont_cb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gfont_cb.SelectedIndexChanged
        ' During open_menu, loading is True, and open_menu applies each item's font itself.
        If loading = False Then
            label_font()
        End If
    End Sub

    ''' <summary>
    ''' Looks up the chosen font name under a registry key with values fontfamily, size and style.
    ''' It builds a pixel-sized Font, applies it to lastlabel and lastmenuitem, then saves.
    ''' </summary>
    Private Sub label_font()
        ' GetValue returns Nothing when the font has no mapping (Mono gives the default for an
        ' absent key, Windows Nothing), so an unknown name leaves the label unchanged.
        Dim fname As String = CType(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Mohaa Menu Editor\Fonts\" & Gfont_cb.Text, "fontfamily", Nothing), String)
        If fname Is Nothing Then
            Exit Sub
        End If

        Dim myFontFamily As New System.Drawing.FontFamily(fname)
        ' size and style must be present when fontfamily is: the empty-string default cannot be
        ' converted to Single or FontStyle and raises an exception.
        Dim fsize As Single = CType(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Mohaa Menu Editor\Fonts\" & Gfont_cb.Text, "size", ""), Single)
        Dim fstyle As FontStyle = CType(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Mohaa Menu Editor\Fonts\" & Gfont_cb.Text, "style", ""), FontStyle)
        Dim myFont As New System.Drawing.Font(myFontFamily, fsize, fstyle, GraphicsUnit.Pixel)
        lastlabel.Font = myFont
        lastmenuitem.Mfont = myFont
        SaveMenuItems()
    End Sub


    ''' <summary>
    ''' Removes the background picture and every shader line from each selected item. The rebuilt
    ''' text ends each kept line with a CRLF. The item panel is refreshed only when the item is
    ''' lastlabel.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If sel_items(0) Is Nothing Then Exit Sub
        For Each piece As System.Windows.Forms.Label In sel_items
            Dim mentry As Menuitem = CType(piece.Tag, Menuitem)
            piece.BackgroundImage = Nothing

            Dim mtext2 As New TextBox
            Dim mtext As New TextBox
            mtext2.Text = mentry.Mboxtext
            Dim strArry As String() = mtext2.Lines

            For x As Integer = 0 To strArry.GetUpperBound(0)
                ' The same case-sensitive prefix test as in Select Image, so the same lines count
                ' as shader lines.
                If Not strArry(x).StartsWith("shader") Then
                    mtext.Text += strArry(x) + vbCrLf
                End If
            Next x
            mentry.Mboxtext = mtext.Text
            piece.Tag = mentry
            If piece.Equals(lastlabel) Then
                ItemPanel_update(piece)
            End If
            draw_background(True)
        Next
    End Sub

#Region " item commands"

    Private Sub ToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' The new item is clamped, outlined and drawn as the canvas does after drawing one.
        new_label()
        check_ctrl()
        hilight_cntrl()
        draw_background(True)
    End Sub

    ''' <summary>
    ''' Each selected label gets a new item at the same bounds, with its colours, picture, font and
    ''' Menuitem fields copied. Font and picture are assigned by reference, so they are shared, not
    ''' duplicated. Mlocked and the list row are not copied, so each copy starts unlocked with its
    ''' own row.
    ''' </summary>
    Private Sub Clone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Clone.Click, CtxClone.Click
        If sel_items(0) Is Nothing Then Exit Sub
        Dim copies As New List(Of System.Windows.Forms.Control)
        ' new_label replaces sel_items with each copy; the loop goes on over the old array.
        For Each piece As System.Windows.Forms.Label In sel_items
            Dim mentry As Menuitem = CType(piece.Tag, Menuitem)
            Dim copy As System.Windows.Forms.Label = new_label(piece.Left, piece.Top, piece.Width, piece.Height)
            Dim centry As Menuitem = CType(copy.Tag, Menuitem)
            copy.BackColor = piece.BackColor
            copy.ForeColor = piece.ForeColor
            copy.BackgroundImage = piece.BackgroundImage
            copy.Font = piece.Font
            centry.Mfont = mentry.Mfont
            centry.Mclass = mentry.Mclass
            centry.Mname = mentry.Mname
            centry.Mtitle = mentry.Mtitle
            centry.MtextAlign = mentry.MtextAlign
            centry.Mgfont = mentry.Mgfont
            centry.Mcmd = mentry.Mcmd
            centry.Mcvar = mentry.Mcvar
            centry.Mborder = mentry.Mborder
            centry.Mboxtext = mentry.Mboxtext
            ' The item panel's handlers put the values on the label and its list row.
            ItemPanel_update(copy)
            copies.Add(copy)
        Next
        ' The copies become the selection, so a second Clone copies the copies.
        sel_items = copies.ToArray
        hilight_cntrl()
        draw_background(True)
    End Sub

    ''' <summary>
    ''' Locked items ignore the arrow keys and keep icon 12 when their class changes.
    ''' </summary>
    Private Sub ItemLock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemLock.Click
        If sel_items(0) Is Nothing Then Exit Sub
        For Each piece As System.Windows.Forms.Label In sel_items
            Dim mentry As Menuitem = CType(piece.Tag, Menuitem)
            mentry.Mlocked = True
            mentry.Mitem.ImageIndex = 12
        Next
    End Sub

    Private Sub UnlockItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnlockItem.Click
        If sel_items(0) Is Nothing Then Exit Sub
        For Each piece As System.Windows.Forms.Label In sel_items
            unlock_item(CType(piece.Tag, Menuitem))
        Next
    End Sub

    ''' <summary>
    ''' Starts at 1 to skip the menu row. Each later row's Tag must be a Label holding a Menuitem.
    ''' </summary>
    Private Sub ulockall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ulockall.Click
        For n As Integer = 1 To ListView1.Items.Count - 1
            unlock_item(CType(CType(ListView1.Items(n).Tag, Label).Tag, Menuitem))
        Next
    End Sub

    Private Sub unlock_item(ByVal mentry As Menuitem)
        mentry.Mlocked = False
        ' A class that show_class_image does not list gets new_label's icon back, not the lock.
        mentry.Mitem.ImageIndex = 1
        show_class_image(mentry)
    End Sub

    Private Sub MenuWidth_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MenuWidth.KeyUp, MenuHeight.KeyUp, NumericUpDown7.KeyUp, NumericUpDown10.KeyUp, NumericUpDown11.KeyUp, NumericUpDown12.KeyUp
        ' On Enter the typed value takes effect at once: the menu's size, then both alphas.
        ' NumericUpDown7_ValueChanged draws the menu picture again at the new size.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            MenuWidth_ValueChanged(sender, e)
            NumericUpDown7_ValueChanged(sender, e)
            NumericUpDown12_ValueChanged(sender, e)
        End If
    End Sub

    Private Sub RenderToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RenderToolStripMenuItem.Click
        ' The menu picture holds no outlines; it is shown scaled by renderscale.
        draw_background(False)
        Dim preview As New Form
        ' For example, a 320x240 menu at renderscale 2 gives a 640x480 window. This relies on
        ' draw_background having just set MenuPicPanel.BackgroundImage.
        Dim picsize As New Size(MenuPicPanel.Width * renderscale, MenuPicPanel.Height * renderscale)
        preview.Text = "Preview"
        preview.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        preview.MaximizeBox = False
        preview.ClientSize = picsize
        ' The picture is scaled once into a new Bitmap. Layout None then draws it unstretched in a
        ' client area of exactly that size.
        preview.BackgroundImage = New Bitmap(MenuPicPanel.BackgroundImage, picsize)
        preview.BackgroundImageLayout = ImageLayout.None
        ' Modeless and owned by this form, so several previews can be open at once.
        preview.Show(Me)
    End Sub

#End Region

#Region " urc menu files"

    Private Sub NewMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewMenuItem.Click
        clear_menu()
        ' The menu fields go back to the values the window starts with.
        MenuName_tb.Text = "NewMenuName"
        direction_cb.Text = "NONE"
        MenuAlign_cb.Text = "centerx centery"
        MenuBorder_cb.Text = "NONE"
        MenuWidth.Value = 320
        MenuHeight.Value = 240
        CheckBox2.Checked = False
        CheckBox1.Checked = True
        Button1.BackColor = Color.LightGray
        MenuPicPanel.BackColor = Color.LightGray
        NumericUpDown7.Value = 1
        Button2.BackColor = Color.LightGray
        ' Alpha 0 makes the area behind the menu fully transparent, matching NumericUpDown12 at 0.
        MenuBack.BackColor = Color.FromArgb(0, Color.LightGray)
        NumericUpDown12.Value = 0
        NumericUpDown10.Value = 0
        NumericUpDown11.Value = 0
        RichTextBox2.Text = ""
        ' With no file name, the next Save goes through Save As.
        Ofilename = Nothing
        draw_background(True)
    End Sub

    Private Sub OpenToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem1.Click
        Dim open_dialog As New OpenFileDialog
        open_dialog.Filter = "menu files (*.urc)|*.urc"
        open_dialog.InitialDirectory = basepath & "\ui"
        If open_dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            open_menu(open_dialog.FileName)
        End If
        open_dialog.Dispose()
    End Sub

    Private Sub SaveToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem1.Click
        ' The first Save of a new or unsaved menu asks for a name, and later ones write straight
        ' to Ofilename.
        If Ofilename Is Nothing Then
            SaveAsMenuItem_Click(sender, e)
        Else
            save_menu(Ofilename)
        End If
    End Sub

    Private Sub SaveAsMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveAsMenuItem.Click
        Dim save_dialog As New SaveFileDialog
        save_dialog.Filter = "menu files (*.urc)|*.urc"
        save_dialog.InitialDirectory = basepath & "\ui"
        If save_dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            save_menu(save_dialog.FileName)
        End If
        save_dialog.Dispose()
    End Sub

    ''' <summary>
    ''' Removes every item with its list row, locked ones too, and selects the menu row.
    ''' </summary>
    Private Sub clear_menu()
        ' Walks backward so that RemoveAt does not shift rows still to be visited. It stops at 1,
        ' keeping the menu row. Each Label is disposed before its row is removed.
        For n As Integer = ListView1.Items.Count - 1 To 1 Step -1
            CType(ListView1.Items(n).Tag, Label).Dispose()
            ListView1.Items.RemoveAt(n)
        Next
        ItemPanel_update(ListView1.Items(0))
    End Sub

    ''' <summary>
    ''' Replaces the menu with the one in a .urc file: the menu part, then a resource block for each
    ''' item, back to front. Keywords are read in any order and case; a line that is not known is
    ''' kept in the menu's text or in the item's text.
    ''' </summary>
    Friend Sub open_menu(ByVal fileName As String)
        ' The parser has three states. piece is set inside a resource's braces. mclass is
        ' non-Nothing between "resource" and "{". When both are Nothing, lines belong to the menu.
        Dim mclass As String = Nothing
        Dim piece As System.Windows.Forms.Label = Nothing
        Dim mentry As Menuitem = Nothing
        Dim menutext As New System.Text.StringBuilder

        loading = True
        checkask = False
        clear_menu()
        For Each line As String In IO.File.ReadAllLines(fileName)
            line = line.Trim
            ' For example, the line: name "Main Menu" gives the words name and Main Menu.
            Dim words As String() = urc_words(line)
            If words.Length = 0 Then Continue For
            ' Only the keyword is lower-cased. The following words keep their case.
            Dim key As String = words(0).ToLower
            If piece IsNot Nothing Then
                ' Inside a resource block, between { and }.
                Select Case key
                    Case "}"
                        ' The item panel's handlers put the values on the label and its list row.
                        ItemPanel_update(piece)
                        ' Gfont_cb applies no font while loading, so the mapped one is set here.
                        label_font()
                        piece = Nothing
                    Case "name"
                        mentry.Mname = words(1)
                    Case "title"
                        mentry.Mtitle = words(1)
                    Case "rect"
                        ' Val reads a leading number and gives 0 for text that is not a number.
                        ' For example, "rect 10 20 100 30" puts the label at 10,20 with size
                        ' 100x30.
                        piece.SetBounds(Val(words(1)), Val(words(2)), Val(words(3)), Val(words(4)))
                    Case "fgcolor"
                        piece.ForeColor = read_color(words)
                    Case "bgcolor"
                        piece.BackColor = read_color(words)
                    Case "borderstyle"
                        mentry.Mborder = words(1)
                    Case "font"
                        mentry.Mgfont = words(1)
                    Case "textalign"
                        mentry.MtextAlign = words(1)
                    Case "stuffcommand"
                        mentry.Mcmd = words(1)
                    Case "linkcvar"
                        mentry.Mcvar = words(1)
                    Case Else
                        ' The shader path is taken relative to basepath. The picture is loaded
                        ' only if that file exists, but the line is kept either way.
                        If key = "shader" AndAlso IO.File.Exists(IO.Path.Combine(basepath, words(1))) Then
                            Dim bmp As Bitmap = DevIL.DevIL.LoadBitmap(IO.Path.Combine(basepath, words(1)))
                            ' Flipped as Select Image does.
                            If words(1).EndsWith(".tga", StringComparison.OrdinalIgnoreCase) Then
                                bmp.RotateFlip(RotateFlipType.Rotate180FlipX)
                            End If
                            piece.BackgroundImage = bmp
                        End If
                        ' Every line in the block that is not a known keyword, shader lines
                        ' included, is kept in the item's text for save_menu to write back.
                        mentry.Mboxtext &= line & vbCrLf
                End Select
            ElseIf mclass IsNot Nothing Then
                ' Between resource and {: the item's class.
                If key = "{" Then
                    piece = new_label()
                    mentry = CType(piece.Tag, Menuitem)
                    mentry.Mclass = mclass
                    mclass = Nothing
                Else
                    mclass = words(0)
                End If
            Else
                Dim color As Color
                Select Case key
                    Case "resource"
                        ' An empty string, not Nothing, moves the parser into the class state.
                        mclass = ""
                    Case "menu"
                        MenuName_tb.Text = words(1)
                        ' Values outside a NumericUpDown's Minimum to Maximum raise an
                        ' ArgumentOutOfRangeException here.
                        MenuWidth.Value = Val(words(2))
                        MenuHeight.Value = Val(words(3))
                        direction_cb.Text = words(4)
                        NumericUpDown10.Value = Val(words(5))
                    Case "align"
                        ' Keeps everything after the keyword, so "align left bottom" stores "left
                        ' bottom" whole.
                        MenuAlign_cb.Text = line.Substring(words(0).Length).Trim
                    Case "fadein"
                        NumericUpDown11.Value = Val(words(1))
                    Case "bgcolor"
                        color = read_color(words)
                        ' The button shows the colour opaque, while the panel keeps the file's
                        ' alpha. The fourth number goes to the alpha box as well.
                        Button1.BackColor = Color.FromArgb(255, color)
                        MenuPicPanel.BackColor = color
                        NumericUpDown7.Value = Val(words(4))
                    Case "bgfill"
                        color = read_color(words)
                        Button2.BackColor = Color.FromArgb(255, color)
                        MenuBack.BackColor = color
                        NumericUpDown12.Value = Val(words(4))
                    Case "borderstyle"
                        MenuBorder_cb.Text = words(1)
                    Case "fullscreen"
                        ' Any nonzero number counts as on.
                        CheckBox2.Checked = (Val(words(1)) <> 0)
                    Case "virtualres"
                        CheckBox1.Checked = (Val(words(1)) <> 0)
                    ' The end marker is skipped. Lines after it are still read.
                    Case "end."
                    Case Else
                        ' Unknown menu-level lines are kept in RichTextBox2 and written back by
                        ' save_menu.
                        menutext.AppendLine(line)
                End Select
            End If
        Next
        RichTextBox2.Text = menutext.ToString
        Ofilename = fileName
        ' Asks once whether to switch Force on menu off when items stick out of the menu.
        check_ctrl()
        loading = False
        ' The menu row is shown once loading is False, so the panel's handlers act normally again.
        ItemPanel_update(ListView1.Items(0))
        draw_background(True)
    End Sub

    ''' <summary>
    ''' Writes the menu to a .urc file as open_menu reads it, and keeps its name for Save.
    ''' </summary>
    Friend Sub save_menu(ByVal fileName As String)
        ' Invariant culture writes decimals with a point, which is what Val reads back on open,
        ' since Val ignores the culture.
        Dim inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        Dim urc As New System.Text.StringBuilder

        urc.AppendLine(String.Format(inv, "menu ""{0}"" {1} {2} {3} {4}", MenuName_tb.Text, MenuWidth.Value, MenuHeight.Value, direction_cb.Text, NumericUpDown10.Value))
        urc.AppendLine("align " & MenuAlign_cb.Text)
        urc.AppendLine(String.Format(inv, "fadein {0}", NumericUpDown11.Value))
        urc.AppendLine("bgcolor " & urc_color(MenuPicPanel.BackColor))
        urc.AppendLine("bgfill " & urc_color(MenuBack.BackColor))
        urc.AppendLine("borderstyle """ & MenuBorder_cb.Text & """")
        urc.AppendLine("fullscreen " & If(CheckBox2.Checked, "1", "0"))
        urc.AppendLine("virtualres " & If(CheckBox1.Checked, "1", "0"))
        urc_lines(urc, RichTextBox2.Text)

        ' Items are written in list order, row 1 first. Send to Back and Bring to Front keep this
        ' order in step with the stacking.
        For n As Integer = 1 To ListView1.Items.Count - 1
            Dim piece As System.Windows.Forms.Label = CType(ListView1.Items(n).Tag, Label)
            Dim mentry As Menuitem = CType(piece.Tag, Menuitem)
            urc.AppendLine()
            urc.AppendLine("resource")
            urc.AppendLine(mentry.Mclass)
            urc.AppendLine("{")
            urc.AppendLine("name """ & mentry.Mname & """")
            urc.AppendLine("title """ & mentry.Mtitle & """")
            urc.AppendLine(String.Format(inv, "rect {0} {1} {2} {3}", piece.Left, piece.Top, piece.Width, piece.Height))
            urc.AppendLine("fgcolor " & urc_color(piece.ForeColor))
            urc.AppendLine("bgcolor " & urc_color(piece.BackColor))
            urc.AppendLine("borderstyle """ & mentry.Mborder & """")
            urc.AppendLine("font """ & mentry.Mgfont & """")
            urc.AppendLine("textalign " & mentry.MtextAlign)
            ' The command and cvar lines are written only when they have text, so open_menu leaves
            ' them empty otherwise.
            If mentry.Mcmd <> "" Then urc.AppendLine("stuffcommand """ & mentry.Mcmd & """")
            If mentry.Mcvar <> "" Then urc.AppendLine("linkcvar """ & mentry.Mcvar & """")
            ' The item's extra lines, shader lines among them, come after the known keywords, with
            ' blank lines left out.
            urc_lines(urc, mentry.Mboxtext)
            urc.AppendLine("}")
        Next
        urc.AppendLine("end.")

        ' Any existing file is overwritten.
        IO.File.WriteAllText(fileName, urc.ToString)
        Ofilename = fileName
    End Sub

    ' Splits a .urc line into its words; a word in quotes may hold spaces and loses its quotes.
    Private Function urc_words(ByVal line As String) As String()
        Dim words As New List(Of String)
        ' The first alternative matches a quoted run, with group 1 holding its inside; otherwise a
        ' run of non-space characters is taken. For example, the line: title "Start game" 1 gives
        ' title, Start game and 1. Empty quotes give an empty word, and a lone quote stays part of
        ' its word.
        For Each word As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(line, """([^""]*)""|\S+")
            words.Add(If(word.Groups(1).Success, word.Groups(1).Value, word.Value))
        Next
        Return words.ToArray
    End Function

    ' A colour as a .urc file has it: r g b a, each a fraction of 255 with two decimals.
    Private Function urc_color(ByVal c As Color) As String
        ' For example, ARGB (255, 255, 128, 0) gives "1.00 0.50 0.00 1.00", since 128/255 is
        ' 0.502.
        Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0:0.00} {1:0.00} {2:0.00} {3:0.00}", c.R / 255, c.G / 255, c.B / 255, c.A / 255)
    End Function

    ' Reads the colour that follows the keyword in words.
    Private Function read_color(ByVal words As String()) As Color
        ' Words 1 to 3 are red, green and blue and word 4 is alpha, each a fraction of 255. For
        ' example, "1.00 0.50 0.00 1.00" gives R 255, G 128 (127.5 rounded to even), B 0 and A
        ' 255. A value above 1 gives more than 255, which FromArgb rejects with an exception.
        Return Color.FromArgb(CInt(Val(words(4)) * 255), CInt(Val(words(1)) * 255), CInt(Val(words(2)) * 255), CInt(Val(words(3)) * 255))
    End Function

    ' Adds the lines of a menu's or an item's text, leaving the blank ones out.
    Private Sub urc_lines(ByVal urc As System.Text.StringBuilder, ByVal text As String)
        ' Removing CR first lets both CRLF and LF text split on LF. Lines of only spaces are
        ' dropped, and the rest are written unchanged, leading spaces included.
        For Each line As String In Split(Replace(text, vbCr, ""), vbLf)
            If Trim(line) <> "" Then urc.AppendLine(line)
        Next
    End Sub

#End Region

End Class
