''' <summary>
''' The Fonts dialog: gives each of the game's fonts a Windows font to show it with on the canvas.
''' The choice is stored where label_font reads it, under Fonts\ and the game font's name.
''' </summary>
Public Class TextEdit

    Private Const fontkey As String = "HKEY_CURRENT_USER\Software\Mohaa Menu Editor\Fonts\"

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        show_font()
    End Sub

    Private Sub show_font()
        Dim fname As String = My.Computer.Registry.GetValue(fontkey & ComboBox1.Text, "fontfamily", Nothing)
        If fname Is Nothing Then
            Label2.Text = "No Windows font"
        Else
            Dim fstyle As FontStyle = CInt(My.Computer.Registry.GetValue(fontkey & ComboBox1.Text, "style", 0))
            Label2.Text = fname & ", " & My.Computer.Registry.GetValue(fontkey & ComboBox1.Text, "size", "") & " px, " & fstyle.ToString
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ComboBox1.Text = "" Then Exit Sub
        Dim fontdialog As New FontDialog
        If fontdialog.ShowDialog() = DialogResult.OK Then
            map_font(fontdialog.Font)
        End If
        fontdialog.Dispose()
    End Sub

    ''' <summary>
    ''' Maps the game font chosen in ComboBox1 to font. The size the dialog shows is taken as
    ''' pixels, the unit of the game's fonts, and the style is kept as its FontStyle flags.
    ''' </summary>
    Public Sub map_font(ByVal font As Font)
        My.Computer.Registry.SetValue(fontkey & ComboBox1.Text, "fontfamily", font.FontFamily.Name)
        My.Computer.Registry.SetValue(fontkey & ComboBox1.Text, "size", font.Size)
        My.Computer.Registry.SetValue(fontkey & ComboBox1.Text, "style", CInt(font.Style))
        show_font()
    End Sub

End Class
