Imports System.Reflection
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the editor as the program does, on a game folder of the tests' own, and drives it
''' through the events that Windows Forms raises.
''' </summary>
Module Editor

    Public Const Key As String = "HKEY_CURRENT_USER\Software\Mohaa Menu Editor"
    Public ReadOnly Game As String = make_game()

    ' A game's main folder with two fonts and two textures, each blue above red.
    Private Function make_game() As String
        Dim main As String = IO.Path.Combine(IO.Path.GetTempPath(), "mme-" & Guid.NewGuid.ToString("N"), "main")
        IO.Directory.CreateDirectory(IO.Path.Combine(main, "fonts"))
        IO.Directory.CreateDirectory(IO.Path.Combine(main, "textures"))
        IO.File.WriteAllText(IO.Path.Combine(main, "fonts", "facfont-20.RitualFont"), "")
        IO.File.WriteAllText(IO.Path.Combine(main, "fonts", "verdana-12.RitualFont"), "")
        ' A 1x2 .tga, 32 bits a pixel, rows stored bottom-up: red, then blue.
        IO.File.WriteAllBytes(IO.Path.Combine(main, "textures", "grad.tga"), New Byte() {0, 0, 2, 0, 0, 0, 0, 0, 0, 0, 0, 0, 1, 0, 2, 0, 32, 8, 0, 0, 255, 255, 255, 0, 0, 255})
        Dim jpg As New Bitmap(8, 16)
        Using gr As Graphics = Graphics.FromImage(jpg)
            gr.Clear(Color.Red)
            gr.FillRectangle(Brushes.Blue, 0, 0, 8, 8)
        End Using
        jpg.Save(IO.Path.Combine(main, "textures", "grad.jpg"), Imaging.ImageFormat.Jpeg)
        Return main
    End Function

    ''' <summary>
    ''' Opens the editor with no settings but Game as its saved basepath, or with the settings
    ''' saved before where fresh is False.
    ''' </summary>
    Public Function start(Optional ByVal fresh As Boolean = True) As MME_form1
        If fresh Then
            Registry.CurrentUser.DeleteSubKeyTree("Software\Mohaa Menu Editor", False)
            Registry.SetValue(Key, "basepath", Game)
        End If
        Dim form As New MME_form1
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>The editor's Fonts dialog, the default instance that MME_form1 uses.</summary>
    Public Function Fonts() As TextEdit
        Return Global.Mohaa_Menu_Editor.My.MyProject.Forms.TextEdit
    End Function

    ''' <summary>The editor's Preferences dialog, the default instance that MME_form1 uses.</summary>
    Public Function Prefs() As Preferences
        Return Global.Mohaa_Menu_Editor.My.MyProject.Forms.Preferences
    End Function

    ''' <summary>Raises an event of target through its protected On method.</summary>
    Public Sub raise(ByVal target As Control, ByVal name As String, ByVal e As EventArgs)
        GetType(Control).GetMethod("On" & name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {e})
    End Sub

    Public Function mouse(ByVal x As Integer, ByVal y As Integer) As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
    End Function

    ''' <summary>Drags on the canvas from (x, y) to (x2, y2), which draws a new item.</summary>
    Public Function draw(ByVal form As MME_form1, ByVal x As Integer, ByVal y As Integer, ByVal x2 As Integer, ByVal y2 As Integer) As Label
        raise(form.MenuPicPanel, "MouseDown", mouse(x, y))
        raise(form.MenuPicPanel, "MouseMove", mouse(x2, y2))
        raise(form.MenuPicPanel, "MouseUp", mouse(x2, y2))
        Return form.lastlabel
    End Function

    Public Function entry(ByVal label As Label) As MME_form1.Menuitem
        Return CType(label.Tag, MME_form1.Menuitem)
    End Function

    ''' <summary>The colour of the menu picture behind the items at (x, y).</summary>
    Public Function picture(ByVal form As MME_form1, ByVal x As Integer, ByVal y As Integer) As Color
        Return CType(form.MenuPicPanel.BackgroundImage, Bitmap).GetPixel(x, y)
    End Function

    ''' <summary>
    ''' Runs act, and hands each modal dialog that opens meanwhile to reply, which must close it.
    ''' A dialog is handed on after two seconds, when Mono's file dialogs have read their folder.
    ''' Returns how many dialogs opened.
    ''' </summary>
    Public Function answer(ByVal act As Action, ByVal reply As Action(Of Form)) As Integer
        Dim seen As New Dictionary(Of Form, Integer)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each dialog As Form In Application.OpenForms
                                       If dialog.Modal AndAlso dialog.Visible Then
                                           seen(dialog) = If(seen.ContainsKey(dialog), seen(dialog), 0) + 1
                                           If seen(dialog) = 40 Then reply(dialog)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        act()
        timer.Dispose()
        Return seen.Count
    End Function

    ''' <summary>Picks fileName in a file dialog.</summary>
    Public Sub pick(ByVal dialog As Form, ByVal fileName As String)
        dialog.Controls.OfType(Of ComboBox).Last(Function(c) c.GetType Is GetType(ComboBox)).Text = fileName
        dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
    End Sub

End Module
