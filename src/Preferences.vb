''' <summary>
''' The Preferences dialog. It opens with the settings saved and saves them on OK, each in the
''' form in which MME_form1 reads it.
''' </summary>
Public Class Preferences

    Private Const prefkey As String = "HKEY_CURRENT_USER\Software\Mohaa Menu Editor\"

    ''' <summary>
    ''' VisibleChanged fires on hiding as well as showing, so the early exit means the fields are
    ''' reloaded from the registry each time the dialog appears, and edits left by a cancelled visit
    ''' are dropped.
    ''' </summary>
    Private Sub Preferences_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Visible Then Exit Sub
        ' ForceOnMenu is kept as the text "on" or "off", so the box is ticked only for exactly
        ' "on".
        CheckBox1.Checked = (My.Computer.Registry.GetValue(prefkey, "ForceOnMenu", "on") = "on")
        ' Colours are kept as the signed integer from ToArgb, and FromArgb turns it back with its
        ' alpha intact.
        backcolor_label.BackColor = Color.FromArgb(CInt(My.Computer.Registry.GetValue(prefkey, "ItemBackColor", Color.DodgerBlue.ToArgb())))
        forecolor_label.BackColor = Color.FromArgb(CInt(My.Computer.Registry.GetValue(prefkey, "ItemForeColor", Color.Yellow.ToArgb())))
        ' The random-colour flags are the words "true" and "false", and assigning them to Checked
        ' converts them with Visual Basic's string-to-Boolean rules.
        CheckBox2.Checked = My.Computer.Registry.GetValue(prefkey, "ItemColorRandomBack", "false")
        CheckBox3.Checked = My.Computer.Registry.GetValue(prefkey, "ItemColorRandomFore", "false")
        TextBox1.Text = My.Computer.Registry.GetValue(prefkey, "basepath", "")
        ' renderscale is saved as text and converted to Decimal here; a value outside the
        ' control's Minimum and Maximum makes the assignment throw.
        NumericUpDown1.Value = My.Computer.Registry.GetValue(prefkey, "renderscale", 1)
    End Sub

    Private Sub color_label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backcolor_label.Click, forecolor_label.Click
        Dim newcolor As New ColorDialog
        ' sender is whichever swatch was clicked, read and set late-bound, so one handler serves
        ' both; Cancel keeps the old colour.
        newcolor.Color = sender.BackColor
        If newcolor.ShowDialog() = DialogResult.OK Then
            sender.BackColor = newcolor.Color
        End If
        newcolor.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim folderBrowser As New FolderBrowserDialog
        folderBrowser.SelectedPath = TextBox1.Text
        If folderBrowser.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = folderBrowser.SelectedPath
        End If
        folderBrowser.Dispose()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        My.Computer.Registry.SetValue(prefkey, "ForceOnMenu", If(CheckBox1.Checked, "on", "off"))
        My.Computer.Registry.SetValue(prefkey, "ItemBackColor", backcolor_label.BackColor.ToArgb())
        My.Computer.Registry.SetValue(prefkey, "ItemForeColor", forecolor_label.BackColor.ToArgb())
        My.Computer.Registry.SetValue(prefkey, "ItemColorRandomBack", If(CheckBox2.Checked, "true", "false"))
        My.Computer.Registry.SetValue(prefkey, "ItemColorRandomFore", If(CheckBox3.Checked, "true", "false"))
        My.Computer.Registry.SetValue(prefkey, "basepath", TextBox1.Text)
        My.Computer.Registry.SetValue(prefkey, "renderscale", NumericUpDown1.Value.ToString)
        ' A caller that opened the dialog with ShowDialog sees OK.
        DialogResult = DialogResult.OK
        Close()
    End Sub

End Class
