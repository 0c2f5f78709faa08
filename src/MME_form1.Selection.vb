' Keeps the editor's selection in step between the ListView rows and the canvas labels. A click on
' a row goes to ItemPanel_update. Row 0 shows the menu-level panel and clears the selection. Any
' other row, or a Label, loads that item's Menuitem values into the item editor. sel_items holds
' the selected labels, and lastlabel and lastmenuitem hold the item being edited. add_selected
' grows or replaces sel_items depending on Ctrl, and DeleteMenuItem removes the selected labels.
Imports System.ComponentModel
Imports System.Resources
Imports System.Runtime.InteropServices
Imports DevIL
Imports System.Drawing.Imaging
Partial Public Class MME_form1
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Label whose values fill the item editor; set to Nothing while the menu-level row is
    ''' selected.
    ''' </summary>
    Public WithEvents lastlabel As System.Windows.Forms.Label
#End Region

    ''' <summary>
    ''' What each canvas item carries in its Label's Tag: its list row, its label and the values
    ''' that are saved to the menu file.
    ''' </summary>
    Public Class Menuitem
        ''' <summary>
        ''' The row is selected whenever its label becomes current, and it is removed together with
        ''' the label on delete.
        ''' </summary>
        Public Mitem As ListViewItem
        Public Mcntrl As Label
        Public Mclass As String
        Public Mtitle As String
        Public MtextAlign As String
        Public Mname As String
        Public Mfont As Font
        Public Mgfont As String
        Public Mcmd As String
        Public Mcvar As String
        Public Mborder As String
        Public Mboxtext As String
        ''' <summary>
        ''' DeleteMenuItem skips items with this set, leaving both their row and their label in
        ''' place.
        ''' </summary>
        Public Mlocked As Boolean
        Public Mtooltip As ToolTip
    End Class

    Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click
        ' Turns the screen cursor position into ListView coordinates. A click on empty space hits
        ' no row, but the background is still redrawn.
        Dim cursorpoint As Point = ListView1.PointToClient(Cursor.Position)
        If Not IsNothing(cursorpoint) Then
            Dim listitem As ListViewItem = ListView1.GetItemAt(cursorpoint.X, cursorpoint.Y)
            If Not listitem Is Nothing Then
                ItemPanel_update(listitem)
            End If
            draw_background(True)
        End If
    End Sub
    ''' <summary>
    ''' c is late-bound: either a canvas Label, whose Tag is a Menuitem, or a ListViewItem. For a
    ''' ListViewItem, row 0 stands for the menu itself and any other row carries its canvas Label in
    ''' Tag.
    ''' </summary>
    Private Sub ItemPanel_update(ByVal c As Object)
        If c.GetType.Name = "Label" Then
            lastlabel = CType(c, Label)
            lastmenuitem = CType(c.tag, Menuitem)
            lastmenuitem.Mitem.Selected = True
            lastmenuitem.Mitem.EnsureVisible()
        ElseIf c.Index = 0 Then
            Dim li As ListViewItem
            For Each li In ListView1.Items
                If li.Equals(c) Then
                    li.Selected = True
                Else
                    li.Selected = False
                End If
            Next
            c.Selected = True
            lastlabel = Nothing
            lastmenuitem = Nothing
            MenuInfoPanel.Visible = True
            MenuInfoPanel.Enabled = True
            MenuInfoPanel.BringToFront()

            ItemPanel.Visible = False
            ItemPanel.Enabled = False
            ItemPanel.SendToBack()
            ' If sel_items holds only Nothing, reading item.Tag throws and the empty Catch ends
            ' the loop.
            Try
                For Each item As Label In sel_items
                    Dim menuitem1 As Menuitem = CType(item.Tag, Menuitem)
                    menuitem1.Mitem.Selected = False
                Next
            Catch
            End Try
            ' Leaves a single Nothing slot, which add_selected and DeleteMenuItem read as an empty
            ' selection.
            ReDim sel_items(0)
            hilight_cntrl()
            Exit Sub
        Else
            lastlabel = c.tag
            add_selected(lastlabel)
            lastmenuitem = CType(lastlabel.Tag, Menuitem)
            lastmenuitem.Mitem.Selected = True
            lastmenuitem.Mitem.EnsureVisible()
        End If

        If Not lastlabel Is Nothing Then
            ListView1.Items(0).Selected = False
            ' Repeating the earlier add_selected call changes nothing: with Ctrl held the
            ' duplicate check returns, and without Ctrl the selection is reset to the same label.
            add_selected(lastlabel)
            name_tb.Text = lastmenuitem.Mname
            Title_tb.Text = lastmenuitem.Mtitle
            TextAlign_cb.Text = lastmenuitem.MtextAlign
            label_textbox.Text = lastmenuitem.Mboxtext
            Gfont_cb.Text = lastmenuitem.Mgfont
            Cmd_tb.Text = lastmenuitem.Mcmd
            cvar_tb.Text = lastmenuitem.Mcvar
            LabelBorder_cb.Text = lastmenuitem.Mborder
            class_cb.Text = lastmenuitem.Mclass

            ' The swatches show the colour opaque, while alpha goes to its own control as a
            ' fraction of 255. For example, A = 51 gives 0.2.
            bgcolor_label.BackColor = Color.FromArgb(255, lastlabel.BackColor.R, lastlabel.BackColor.G, lastlabel.BackColor.B)
            fgcolor_label.BackColor = Color.FromArgb(255, lastlabel.ForeColor.R, lastlabel.ForeColor.G, lastlabel.ForeColor.B)
            bg_alpha.Value = lastlabel.BackColor.A / 255
            fg_alpha.Value = lastlabel.ForeColor.A / 255

            label_left.Value = lastlabel.Left
            label_top.Value = lastlabel.Top
            label_width.Value = lastlabel.Width
            label_height.Value = lastlabel.Height
            MenuInfoPanel.Visible = False
            MenuInfoPanel.Enabled = False
            MenuInfoPanel.SendToBack()

            ItemPanel.Visible = True
            ItemPanel.Enabled = True
            ItemPanel.BringToFront()
        End If
        hilight_cntrl()
    End Sub

    ''' <summary>
    ''' Three cases: an empty selection puts the label in slot 0, Ctrl appends it unless it is
    ''' already present, and otherwise the selection becomes just this label. For example, with two
    ''' labels the upper bound is 1, so the array grows to index 2 and the new label goes there.
    ''' </summary>
    Private Sub add_selected(ByVal label As Label)
        If sel_items(0) Is Nothing Then
            sel_items(0) = label
        Else
            If My.Computer.Keyboard.CtrlKeyDown = True Then
                For Each item As Label In sel_items
                    If item.Equals(label) Then
                        Exit Sub
                    End If
                Next
                Dim n As Integer = sel_items.GetUpperBound(0)
                ReDim Preserve sel_items(n + 1)
                sel_items(n + 1) = label
            Else
                ReDim sel_items(0)
                sel_items(0) = label
            End If
        End If
        hilight_cntrl()
    End Sub
    Private Sub SaveMenuItems()
        ' Does nothing when no item is current.
        If Not lastlabel Is Nothing Then
            lastlabel.Tag = lastmenuitem
        End If
    End Sub

    ''' <summary>
    ''' Removes the row and disposes the label of each selected unlocked item. Locked items stay.
    ''' Afterwards it switches to the menu-level view through row 0, which also clears sel_items.
    ''' </summary>
    Private Sub DeleteMenuItem()
        Dim label As Label
        Dim menuitem As Menuitem
        If sel_items(0) Is Nothing Then Exit Sub
        For Each label In sel_items
            menuitem = CType(label.Tag, Menuitem)
            If menuitem.Mlocked = False Then
                menuitem.Mitem.Remove()
                label.Dispose()
            End If
        Next
        lastlabel = Nothing
        ItemPanel_update(ListView1.Items(0))
    End Sub
End Class
