Partial Class MME_form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MME_form1))
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("NewMenuName", 0)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxClone = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ItemLock = New System.Windows.Forms.ToolStripMenuItem
        Me.UnlockItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ulockall = New System.Windows.Forms.ToolStripMenuItem
        Me.NToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.showitems = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.SelectImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.BToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
        Me.SendToBackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BringToFrontToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.OpenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveAsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.Clone = New System.Windows.Forms.ToolStripMenuItem
        Me.FontsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RenderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.name_tb = New System.Windows.Forms.TextBox
        Me.Title_tb = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.class_cb = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Cmd_tb = New System.Windows.Forms.TextBox
        Me.cvar_tb = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.LabelBorder_cb = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.bgcolor_label = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.bg_alpha = New System.Windows.Forms.NumericUpDown
        Me.fg_alpha = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.fgcolor_label = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.label_left = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.label_top = New System.Windows.Forms.NumericUpDown
        Me.label_width = New System.Windows.Forms.NumericUpDown
        Me.label_height = New System.Windows.Forms.NumericUpDown
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.label_textbox = New System.Windows.Forms.TextBox
        Me.ItemPanel = New System.Windows.Forms.Panel
        Me.TextAlign_cb = New System.Windows.Forms.ComboBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Gfont_cb = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Text_preset = New System.Windows.Forms.TextBox
        Me.MenuInfoPanel = New System.Windows.Forms.Panel
        Me.NumericUpDown12 = New System.Windows.Forms.NumericUpDown
        Me.Label32 = New System.Windows.Forms.Label
        Me.MenuName_tb = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.MenuBorder_cb = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown
        Me.Label28 = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.MenuAlign_cb = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown
        Me.MenuWidth = New System.Windows.Forms.NumericUpDown
        Me.MenuHeight = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.direction_cb = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.MenuBack = New System.Windows.Forms.Panel
        Me.MenuPicPanel = New System.Windows.Forms.Panel
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.bg_alpha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fg_alpha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label_left, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label_top, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label_width, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label_height, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ItemPanel.SuspendLayout()
        Me.MenuInfoPanel.SuspendLayout()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.MenuBack.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4, Me.CtxClone, Me.DeleteItemToolStripMenuItem, Me.ToolStripSeparator3, Me.ItemLock, Me.UnlockItem, Me.ulockall, Me.NToolStripMenuItem, Me.ToolStripMenuItem1, Me.showitems, Me.ToolStripMenuItem2, Me.ToolStripSeparator1, Me.SelectImageToolStripMenuItem, Me.ToolStripMenuItem3, Me.BToolStripMenuItem, Me.SendToBackToolStripMenuItem, Me.BringToFrontToolStripMenuItem})
        Me.ContextMenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(136, 314)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem4.Text = "Add Item"
        '
        'CtxClone
        '
        Me.CtxClone.Name = "CtxClone"
        Me.CtxClone.Size = New System.Drawing.Size(135, 22)
        Me.CtxClone.Text = "Clone Item(s)"
        '
        'DeleteItemToolStripMenuItem
        '
        Me.DeleteItemToolStripMenuItem.Name = "DeleteItemToolStripMenuItem"
        Me.DeleteItemToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.DeleteItemToolStripMenuItem.Text = "Delete Item(s)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(132, 6)
        '
        'ItemLock
        '
        Me.ItemLock.Name = "ItemLock"
        Me.ItemLock.Size = New System.Drawing.Size(135, 22)
        Me.ItemLock.Text = "Lock Item(s)"
        '
        'UnlockItem
        '
        Me.UnlockItem.Name = "UnlockItem"
        Me.UnlockItem.Size = New System.Drawing.Size(135, 22)
        Me.UnlockItem.Text = "Unlock Item(s)"
        '
        'ulockall
        '
        Me.ulockall.Name = "ulockall"
        Me.ulockall.Size = New System.Drawing.Size(135, 22)
        Me.ulockall.Text = "Unlock All Items"
        '
        'NToolStripMenuItem
        '
        Me.NToolStripMenuItem.Name = "NToolStripMenuItem"
        Me.NToolStripMenuItem.Size = New System.Drawing.Size(132, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem1.Text = "Hide Item(s)"
        '
        'showitems
        '
        Me.showitems.Name = "showitems"
        Me.showitems.Size = New System.Drawing.Size(135, 22)
        Me.showitems.Text = "Show Item(s)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem2.Text = "Show All Items"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(132, 6)
        '
        'SelectImageToolStripMenuItem
        '
        Me.SelectImageToolStripMenuItem.Name = "SelectImageToolStripMenuItem"
        Me.SelectImageToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.SelectImageToolStripMenuItem.Text = "Select Image"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem3.Text = "Remove Image"
        '
        'BToolStripMenuItem
        '
        Me.BToolStripMenuItem.Name = "BToolStripMenuItem"
        Me.BToolStripMenuItem.Size = New System.Drawing.Size(132, 6)
        '
        'SendToBackToolStripMenuItem
        '
        Me.SendToBackToolStripMenuItem.Name = "SendToBackToolStripMenuItem"
        Me.SendToBackToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.SendToBackToolStripMenuItem.Text = "Send to Back"
        '
        'BringToFrontToolStripMenuItem
        '
        Me.BringToFrontToolStripMenuItem.Name = "BringToFrontToolStripMenuItem"
        Me.BringToFrontToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.BringToFrontToolStripMenuItem.Text = "Bring to Front"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackgroundImage = CType(resources.GetObject("MenuStrip1.BackgroundImage"), System.Drawing.Image)
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.Edit, Me.FontsToolStripMenuItem, Me.PreferencesToolStripMenuItem, Me.RenderToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(941, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewMenuItem, Me.ToolStripSeparator4, Me.OpenToolStripMenuItem1, Me.ToolStripSeparator2, Me.SaveAsMenuItem, Me.SaveToolStripMenuItem1})
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(38, 20)
        Me.OpenToolStripMenuItem.Text = "File"
        '
        'NewMenuItem
        '
        Me.NewMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NewMenuItem.Name = "NewMenuItem"
        Me.NewMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.NewMenuItem.Text = "New"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(127, 6)
        '
        'OpenToolStripMenuItem1
        '
        Me.OpenToolStripMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.OpenToolStripMenuItem1.Name = "OpenToolStripMenuItem1"
        Me.OpenToolStripMenuItem1.Size = New System.Drawing.Size(130, 22)
        Me.OpenToolStripMenuItem1.Text = "Open"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(127, 6)
        '
        'SaveAsMenuItem
        '
        Me.SaveAsMenuItem.Name = "SaveAsMenuItem"
        Me.SaveAsMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.SaveAsMenuItem.Text = "Save As"
        '
        'SaveToolStripMenuItem1
        '
        Me.SaveToolStripMenuItem1.Name = "SaveToolStripMenuItem1"
        Me.SaveToolStripMenuItem1.Size = New System.Drawing.Size(130, 22)
        Me.SaveToolStripMenuItem1.Text = "Save"
        '
        'Edit
        '
        Me.Edit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Clone})
        Me.Edit.Name = "Edit"
        Me.Edit.Size = New System.Drawing.Size(40, 20)
        Me.Edit.Text = "Edit"
        '
        'Clone
        '
        Me.Clone.Name = "Clone"
        Me.Clone.Size = New System.Drawing.Size(116, 22)
        Me.Clone.Text = "Clone"
        '
        'FontsToolStripMenuItem
        '
        Me.FontsToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FontsToolStripMenuItem.Name = "FontsToolStripMenuItem"
        Me.FontsToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.FontsToolStripMenuItem.Text = "Fonts"
        '
        'PreferencesToolStripMenuItem
        '
        Me.PreferencesToolStripMenuItem.Checked = True
        Me.PreferencesToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PreferencesToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.PreferencesToolStripMenuItem.Name = "PreferencesToolStripMenuItem"
        Me.PreferencesToolStripMenuItem.Size = New System.Drawing.Size(87, 20)
        Me.PreferencesToolStripMenuItem.Text = "Preferences"
        '
        'RenderToolStripMenuItem
        '
        Me.RenderToolStripMenuItem.Name = "RenderToolStripMenuItem"
        Me.RenderToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.RenderToolStripMenuItem.Text = "Preview"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 23)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'name_tb
        '
        Me.name_tb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.name_tb.Location = New System.Drawing.Point(92, 18)
        Me.name_tb.Name = "name_tb"
        Me.name_tb.Size = New System.Drawing.Size(158, 22)
        Me.name_tb.TabIndex = 4
        '
        'Title_tb
        '
        Me.Title_tb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title_tb.Location = New System.Drawing.Point(92, 78)
        Me.Title_tb.Name = "Title_tb"
        Me.Title_tb.Size = New System.Drawing.Size(158, 22)
        Me.Title_tb.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(19, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 23)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Class"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'class_cb
        '
        Me.class_cb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.class_cb.FormattingEnabled = True
        Me.class_cb.Items.AddRange(New Object() {"Label", "Button", "CheckBox", "Field", "Slider", "List", "ListBox", "PulldownMenuContainer", "FakkBindList", "LANGameClass", "FakkLoadGameClass"})
        Me.class_cb.Location = New System.Drawing.Point(92, 47)
        Me.class_cb.Name = "class_cb"
        Me.class_cb.Size = New System.Drawing.Size(158, 24)
        Me.class_cb.TabIndex = 7
        Me.class_cb.Text = "Label"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(19, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 23)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Title"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(19, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 23)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Cmd"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmd_tb
        '
        Me.Cmd_tb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_tb.Location = New System.Drawing.Point(92, 169)
        Me.Cmd_tb.Name = "Cmd_tb"
        Me.Cmd_tb.Size = New System.Drawing.Size(158, 22)
        Me.Cmd_tb.TabIndex = 10
        '
        'cvar_tb
        '
        Me.cvar_tb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cvar_tb.Location = New System.Drawing.Point(92, 198)
        Me.cvar_tb.Name = "cvar_tb"
        Me.cvar_tb.Size = New System.Drawing.Size(158, 22)
        Me.cvar_tb.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(19, 198)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 23)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Cvar"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelBorder_cb
        '
        Me.LabelBorder_cb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBorder_cb.FormattingEnabled = True
        Me.LabelBorder_cb.Items.AddRange(New Object() {"NONE", "RAISED", "INDENT_BORDER", "3D_BORDER"})
        Me.LabelBorder_cb.Location = New System.Drawing.Point(92, 227)
        Me.LabelBorder_cb.Name = "LabelBorder_cb"
        Me.LabelBorder_cb.Size = New System.Drawing.Size(158, 24)
        Me.LabelBorder_cb.TabIndex = 14
        Me.LabelBorder_cb.Text = "NONE"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(19, 228)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 23)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Border"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(18, 258)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 23)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Bgcolor"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bgcolor_label
        '
        Me.bgcolor_label.BackColor = System.Drawing.Color.LightGray
        Me.bgcolor_label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bgcolor_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bgcolor_label.Location = New System.Drawing.Point(87, 262)
        Me.bgcolor_label.Name = "bgcolor_label"
        Me.bgcolor_label.Size = New System.Drawing.Size(49, 19)
        Me.bgcolor_label.TabIndex = 16
        Me.bgcolor_label.Text = "Color"
        Me.bgcolor_label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(143, 260)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 23)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Alpha"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bg_alpha
        '
        Me.bg_alpha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bg_alpha.DecimalPlaces = 2
        Me.bg_alpha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bg_alpha.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.bg_alpha.Location = New System.Drawing.Point(199, 261)
        Me.bg_alpha.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.bg_alpha.Name = "bg_alpha"
        Me.bg_alpha.Size = New System.Drawing.Size(50, 22)
        Me.bg_alpha.TabIndex = 18
        Me.bg_alpha.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'fg_alpha
        '
        Me.fg_alpha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fg_alpha.DecimalPlaces = 2
        Me.fg_alpha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fg_alpha.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.fg_alpha.Location = New System.Drawing.Point(200, 289)
        Me.fg_alpha.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.fg_alpha.Name = "fg_alpha"
        Me.fg_alpha.Size = New System.Drawing.Size(50, 22)
        Me.fg_alpha.TabIndex = 22
        Me.fg_alpha.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(142, 289)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 23)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Alpha"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fgcolor_label
        '
        Me.fgcolor_label.BackColor = System.Drawing.Color.LightGray
        Me.fgcolor_label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fgcolor_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgcolor_label.Location = New System.Drawing.Point(87, 291)
        Me.fgcolor_label.Name = "fgcolor_label"
        Me.fgcolor_label.Size = New System.Drawing.Size(49, 19)
        Me.fgcolor_label.TabIndex = 20
        Me.fgcolor_label.Text = "Color"
        Me.fgcolor_label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(19, 288)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 23)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "Fgcolor"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label_left
        '
        Me.label_left.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label_left.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_left.Location = New System.Drawing.Point(18, 375)
        Me.label_left.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.label_left.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.label_left.Name = "label_left"
        Me.label_left.Size = New System.Drawing.Size(50, 22)
        Me.label_left.TabIndex = 26
        Me.label_left.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(75, 349)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 23)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Top"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(18, 349)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 23)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "Left"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(19, 323)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(229, 23)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Size and Position"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label_top
        '
        Me.label_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label_top.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_top.Location = New System.Drawing.Point(78, 375)
        Me.label_top.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.label_top.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.label_top.Name = "label_top"
        Me.label_top.Size = New System.Drawing.Size(50, 22)
        Me.label_top.TabIndex = 28
        Me.label_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'label_width
        '
        Me.label_width.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label_width.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_width.Location = New System.Drawing.Point(138, 375)
        Me.label_width.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.label_width.Name = "label_width"
        Me.label_width.Size = New System.Drawing.Size(50, 22)
        Me.label_width.TabIndex = 32
        Me.label_width.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.label_width.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'label_height
        '
        Me.label_height.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label_height.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_height.Location = New System.Drawing.Point(198, 375)
        Me.label_height.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.label_height.Name = "label_height"
        Me.label_height.Size = New System.Drawing.Size(50, 22)
        Me.label_height.TabIndex = 31
        Me.label_height.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.label_height.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(193, 349)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 23)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "Height"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(135, 349)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 23)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "Width"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label_textbox
        '
        Me.label_textbox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label_textbox.Location = New System.Drawing.Point(19, 403)
        Me.label_textbox.Multiline = True
        Me.label_textbox.Name = "label_textbox"
        Me.label_textbox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.label_textbox.Size = New System.Drawing.Size(227, 204)
        Me.label_textbox.TabIndex = 33
        Me.label_textbox.WordWrap = False
        '
        'ItemPanel
        '
        Me.ItemPanel.BackColor = System.Drawing.SystemColors.Control
        Me.ItemPanel.BackgroundImage = CType(resources.GetObject("ItemPanel.BackgroundImage"), System.Drawing.Image)
        Me.ItemPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ItemPanel.Controls.Add(Me.TextAlign_cb)
        Me.ItemPanel.Controls.Add(Me.Label33)
        Me.ItemPanel.Controls.Add(Me.Gfont_cb)
        Me.ItemPanel.Controls.Add(Me.Label31)
        Me.ItemPanel.Controls.Add(Me.Label1)
        Me.ItemPanel.Controls.Add(Me.label_textbox)
        Me.ItemPanel.Controls.Add(Me.name_tb)
        Me.ItemPanel.Controls.Add(Me.label_width)
        Me.ItemPanel.Controls.Add(Me.Label2)
        Me.ItemPanel.Controls.Add(Me.label_height)
        Me.ItemPanel.Controls.Add(Me.Title_tb)
        Me.ItemPanel.Controls.Add(Me.Label16)
        Me.ItemPanel.Controls.Add(Me.class_cb)
        Me.ItemPanel.Controls.Add(Me.Label17)
        Me.ItemPanel.Controls.Add(Me.Label3)
        Me.ItemPanel.Controls.Add(Me.label_top)
        Me.ItemPanel.Controls.Add(Me.Label4)
        Me.ItemPanel.Controls.Add(Me.Label14)
        Me.ItemPanel.Controls.Add(Me.Cmd_tb)
        Me.ItemPanel.Controls.Add(Me.label_left)
        Me.ItemPanel.Controls.Add(Me.Label5)
        Me.ItemPanel.Controls.Add(Me.Label13)
        Me.ItemPanel.Controls.Add(Me.cvar_tb)
        Me.ItemPanel.Controls.Add(Me.Label15)
        Me.ItemPanel.Controls.Add(Me.Label6)
        Me.ItemPanel.Controls.Add(Me.fg_alpha)
        Me.ItemPanel.Controls.Add(Me.LabelBorder_cb)
        Me.ItemPanel.Controls.Add(Me.Label10)
        Me.ItemPanel.Controls.Add(Me.Label7)
        Me.ItemPanel.Controls.Add(Me.fgcolor_label)
        Me.ItemPanel.Controls.Add(Me.bgcolor_label)
        Me.ItemPanel.Controls.Add(Me.Label12)
        Me.ItemPanel.Controls.Add(Me.Label9)
        Me.ItemPanel.Controls.Add(Me.bg_alpha)
        Me.ItemPanel.Enabled = False
        Me.ItemPanel.Location = New System.Drawing.Point(12, 40)
        Me.ItemPanel.Name = "ItemPanel"
        Me.ItemPanel.Size = New System.Drawing.Size(265, 624)
        Me.ItemPanel.TabIndex = 34
        Me.ItemPanel.Visible = False
        '
        'TextAlign_cb
        '
        Me.TextAlign_cb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextAlign_cb.FormattingEnabled = True
        Me.TextAlign_cb.Items.AddRange(New Object() {"centerx", "left", "right"})
        Me.TextAlign_cb.Location = New System.Drawing.Point(92, 107)
        Me.TextAlign_cb.MaxDropDownItems = 100
        Me.TextAlign_cb.Name = "TextAlign_cb"
        Me.TextAlign_cb.Size = New System.Drawing.Size(158, 24)
        Me.TextAlign_cb.TabIndex = 40
        Me.TextAlign_cb.Text = "centerx"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(19, 108)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(61, 23)
        Me.Label33.TabIndex = 39
        Me.Label33.Text = "Textalign"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Gfont_cb
        '
        Me.Gfont_cb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gfont_cb.FormattingEnabled = True
        Me.Gfont_cb.Items.AddRange(New Object() {"courier-16", "courier-18", "courier-20", "facfont-20", "handle-16", "handle-18", "handle-22", "handle-23", "marlett", "verdana-12", "verdana-14"})
        Me.Gfont_cb.Location = New System.Drawing.Point(92, 138)
        Me.Gfont_cb.MaxDropDownItems = 100
        Me.Gfont_cb.Name = "Gfont_cb"
        Me.Gfont_cb.Size = New System.Drawing.Size(158, 24)
        Me.Gfont_cb.TabIndex = 37
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(19, 138)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(61, 23)
        Me.Label31.TabIndex = 34
        Me.Label31.Text = "Font"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListView1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ListView1.BackgroundImage = CType(resources.GetObject("ListView1.BackgroundImage"), System.Drawing.Image)
        Me.ListView1.BackgroundImageTiled = True
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
        Me.ListView1.LabelEdit = True
        Me.ListView1.LargeImageList = Me.ImageList1
        Me.ListView1.Location = New System.Drawing.Point(285, 526)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(642, 138)
        Me.ListView1.TabIndex = 35
        Me.ListView1.TileSize = New System.Drawing.Size(64, 64)
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        Me.ImageList1.Images.SetKeyName(9, "")
        Me.ImageList1.Images.SetKeyName(10, "")
        Me.ImageList1.Images.SetKeyName(11, "")
        Me.ImageList1.Images.SetKeyName(12, "lock.ico")
        '
        'Text_preset
        '
        Me.Text_preset.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_preset.Location = New System.Drawing.Point(334, 557)
        Me.Text_preset.Multiline = True
        Me.Text_preset.Name = "Text_preset"
        Me.Text_preset.Size = New System.Drawing.Size(101, 19)
        Me.Text_preset.TabIndex = 36
        Me.Text_preset.Text = "resource" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Label" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "title " & Global.Microsoft.VisualBasic.ChrW(34) & Global.Microsoft.VisualBasic.ChrW(34) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "name " & Global.Microsoft.VisualBasic.ChrW(34) & "default" & _
            Global.Microsoft.VisualBasic.ChrW(34) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "rect 0 0 100 100" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "fgcolor 0.00 0.00 0.00 1.00" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bgcolor 0.5 0.5 0.5 1.00" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bord" & _
            "erstyle " & Global.Microsoft.VisualBasic.ChrW(34) & "NONE" & Global.Microsoft.VisualBasic.ChrW(34) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}"
        Me.Text_preset.Visible = False
        '
        'MenuInfoPanel
        '
        Me.MenuInfoPanel.BackColor = System.Drawing.SystemColors.Control
        Me.MenuInfoPanel.BackgroundImage = CType(resources.GetObject("MenuInfoPanel.BackgroundImage"), System.Drawing.Image)
        Me.MenuInfoPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MenuInfoPanel.Controls.Add(Me.NumericUpDown12)
        Me.MenuInfoPanel.Controls.Add(Me.Label32)
        Me.MenuInfoPanel.Controls.Add(Me.MenuName_tb)
        Me.MenuInfoPanel.Controls.Add(Me.Button2)
        Me.MenuInfoPanel.Controls.Add(Me.Label30)
        Me.MenuInfoPanel.Controls.Add(Me.MenuBorder_cb)
        Me.MenuInfoPanel.Controls.Add(Me.Label29)
        Me.MenuInfoPanel.Controls.Add(Me.NumericUpDown11)
        Me.MenuInfoPanel.Controls.Add(Me.Label28)
        Me.MenuInfoPanel.Controls.Add(Me.CheckBox2)
        Me.MenuInfoPanel.Controls.Add(Me.Label27)
        Me.MenuInfoPanel.Controls.Add(Me.MenuAlign_cb)
        Me.MenuInfoPanel.Controls.Add(Me.Label26)
        Me.MenuInfoPanel.Controls.Add(Me.RichTextBox2)
        Me.MenuInfoPanel.Controls.Add(Me.Label18)
        Me.MenuInfoPanel.Controls.Add(Me.NumericUpDown7)
        Me.MenuInfoPanel.Controls.Add(Me.MenuWidth)
        Me.MenuInfoPanel.Controls.Add(Me.MenuHeight)
        Me.MenuInfoPanel.Controls.Add(Me.NumericUpDown10)
        Me.MenuInfoPanel.Controls.Add(Me.Button1)
        Me.MenuInfoPanel.Controls.Add(Me.Label19)
        Me.MenuInfoPanel.Controls.Add(Me.Label20)
        Me.MenuInfoPanel.Controls.Add(Me.CheckBox1)
        Me.MenuInfoPanel.Controls.Add(Me.Label21)
        Me.MenuInfoPanel.Controls.Add(Me.Label22)
        Me.MenuInfoPanel.Controls.Add(Me.Label23)
        Me.MenuInfoPanel.Controls.Add(Me.direction_cb)
        Me.MenuInfoPanel.Controls.Add(Me.Label24)
        Me.MenuInfoPanel.Controls.Add(Me.Label25)
        Me.MenuInfoPanel.Location = New System.Drawing.Point(12, 40)
        Me.MenuInfoPanel.Name = "MenuInfoPanel"
        Me.MenuInfoPanel.Size = New System.Drawing.Size(265, 624)
        Me.MenuInfoPanel.TabIndex = 35
        '
        'NumericUpDown12
        '
        Me.NumericUpDown12.BackColor = System.Drawing.Color.White
        Me.NumericUpDown12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown12.DecimalPlaces = 2
        Me.NumericUpDown12.ForeColor = System.Drawing.Color.Black
        Me.NumericUpDown12.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.NumericUpDown12.Location = New System.Drawing.Point(209, 198)
        Me.NumericUpDown12.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown12.Name = "NumericUpDown12"
        Me.NumericUpDown12.Size = New System.Drawing.Size(42, 20)
        Me.NumericUpDown12.TabIndex = 55
        Me.NumericUpDown12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(146, 198)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(57, 20)
        Me.Label32.TabIndex = 54
        Me.Label32.Text = "Alpha"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MenuName_tb
        '
        Me.MenuName_tb.Location = New System.Drawing.Point(97, 18)
        Me.MenuName_tb.Name = "MenuName_tb"
        Me.MenuName_tb.Size = New System.Drawing.Size(153, 20)
        Me.MenuName_tb.TabIndex = 53
        Me.MenuName_tb.Text = "NewMenuName"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.LightGray
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(84, 198)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 21)
        Me.Button2.TabIndex = 52
        Me.Button2.Text = "Color"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(5, 198)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(73, 20)
        Me.Label30.TabIndex = 51
        Me.Label30.Text = "Bgfill"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MenuBorder_cb
        '
        Me.MenuBorder_cb.BackColor = System.Drawing.Color.White
        Me.MenuBorder_cb.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MenuBorder_cb.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuBorder_cb.ForeColor = System.Drawing.Color.Black
        Me.MenuBorder_cb.FormattingEnabled = True
        Me.MenuBorder_cb.Items.AddRange(New Object() {"RAISED", "3D_BORDER", "INDENT_BORDER", "NONE"})
        Me.MenuBorder_cb.Location = New System.Drawing.Point(95, 107)
        Me.MenuBorder_cb.Name = "MenuBorder_cb"
        Me.MenuBorder_cb.Size = New System.Drawing.Size(155, 23)
        Me.MenuBorder_cb.TabIndex = 50
        Me.MenuBorder_cb.Tag = ""
        Me.MenuBorder_cb.Text = "NONE"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(5, 108)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(81, 20)
        Me.Label29.TabIndex = 49
        Me.Label29.Text = "BorderStyle"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDown11
        '
        Me.NumericUpDown11.BackColor = System.Drawing.Color.White
        Me.NumericUpDown11.DecimalPlaces = 1
        Me.NumericUpDown11.ForeColor = System.Drawing.Color.Black
        Me.NumericUpDown11.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown11.Location = New System.Drawing.Point(209, 258)
        Me.NumericUpDown11.Name = "NumericUpDown11"
        Me.NumericUpDown11.Size = New System.Drawing.Size(42, 20)
        Me.NumericUpDown11.TabIndex = 48
        Me.NumericUpDown11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(131, 258)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(64, 20)
        Me.Label28.TabIndex = 47
        Me.Label28.Text = "Fadein"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox2
        '
        Me.CheckBox2.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox2.Location = New System.Drawing.Point(98, 168)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.CheckBox2.Size = New System.Drawing.Size(24, 20)
        Me.CheckBox2.TabIndex = 46
        Me.CheckBox2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(5, 168)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(72, 20)
        Me.Label27.TabIndex = 45
        Me.Label27.Text = "Fullscreen"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MenuAlign_cb
        '
        Me.MenuAlign_cb.BackColor = System.Drawing.Color.White
        Me.MenuAlign_cb.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MenuAlign_cb.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuAlign_cb.ForeColor = System.Drawing.Color.Black
        Me.MenuAlign_cb.FormattingEnabled = True
        Me.MenuAlign_cb.Items.AddRange(New Object() {"top", "bottom", "left", "right", "centerx centery", "centerx bottom", "centerx top", "middle bottom", "middle top", "left top", "left bottom", "left centery", "right top", "right bottom", "right centery"})
        Me.MenuAlign_cb.Location = New System.Drawing.Point(95, 77)
        Me.MenuAlign_cb.Name = "MenuAlign_cb"
        Me.MenuAlign_cb.Size = New System.Drawing.Size(155, 23)
        Me.MenuAlign_cb.TabIndex = 44
        Me.MenuAlign_cb.Tag = ""
        Me.MenuAlign_cb.Text = "centerx centery"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(5, 78)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(81, 20)
        Me.Label26.TabIndex = 43
        Me.Label26.Text = "Align"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Location = New System.Drawing.Point(8, 291)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(241, 307)
        Me.RichTextBox2.TabIndex = 42
        Me.RichTextBox2.Text = ""
        Me.RichTextBox2.WordWrap = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(146, 168)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(67, 20)
        Me.Label18.TabIndex = 40
        Me.Label18.Text = "Virtualres"
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.BackColor = System.Drawing.Color.White
        Me.NumericUpDown7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown7.DecimalPlaces = 2
        Me.NumericUpDown7.ForeColor = System.Drawing.Color.Black
        Me.NumericUpDown7.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.NumericUpDown7.Location = New System.Drawing.Point(206, 228)
        Me.NumericUpDown7.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.Size = New System.Drawing.Size(42, 20)
        Me.NumericUpDown7.TabIndex = 39
        Me.NumericUpDown7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown7.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'MenuWidth
        '
        Me.MenuWidth.BackColor = System.Drawing.Color.White
        Me.MenuWidth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MenuWidth.ForeColor = System.Drawing.Color.Black
        Me.MenuWidth.Location = New System.Drawing.Point(78, 138)
        Me.MenuWidth.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.MenuWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.MenuWidth.Name = "MenuWidth"
        Me.MenuWidth.Size = New System.Drawing.Size(42, 20)
        Me.MenuWidth.TabIndex = 38
        Me.MenuWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MenuWidth.Value = New Decimal(New Integer() {320, 0, 0, 0})
        '
        'MenuHeight
        '
        Me.MenuHeight.BackColor = System.Drawing.Color.White
        Me.MenuHeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MenuHeight.ForeColor = System.Drawing.Color.Black
        Me.MenuHeight.Location = New System.Drawing.Point(209, 138)
        Me.MenuHeight.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.MenuHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.MenuHeight.Name = "MenuHeight"
        Me.MenuHeight.Size = New System.Drawing.Size(42, 20)
        Me.MenuHeight.TabIndex = 37
        Me.MenuHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MenuHeight.Value = New Decimal(New Integer() {240, 0, 0, 0})
        '
        'NumericUpDown10
        '
        Me.NumericUpDown10.BackColor = System.Drawing.Color.White
        Me.NumericUpDown10.DecimalPlaces = 1
        Me.NumericUpDown10.ForeColor = System.Drawing.Color.Black
        Me.NumericUpDown10.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown10.Location = New System.Drawing.Point(75, 258)
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Size = New System.Drawing.Size(42, 20)
        Me.NumericUpDown10.TabIndex = 36
        Me.NumericUpDown10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.LightGray
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(83, 228)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 20)
        Me.Button1.TabIndex = 35
        Me.Button1.Text = "Color"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(144, 228)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 20)
        Me.Label19.TabIndex = 34
        Me.Label19.Text = "Alpha"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(5, 228)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(73, 20)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "BgColor"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckBox1.Location = New System.Drawing.Point(228, 168)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.CheckBox1.Size = New System.Drawing.Size(24, 20)
        Me.CheckBox1.TabIndex = 32
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(131, 138)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 20)
        Me.Label21.TabIndex = 31
        Me.Label21.Text = "Height"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(5, 138)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(52, 20)
        Me.Label22.TabIndex = 30
        Me.Label22.Text = "Width"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(5, 258)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(56, 20)
        Me.Label23.TabIndex = 29
        Me.Label23.Text = "Time"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'direction_cb
        '
        Me.direction_cb.BackColor = System.Drawing.Color.White
        Me.direction_cb.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.direction_cb.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.direction_cb.ForeColor = System.Drawing.Color.Black
        Me.direction_cb.FormattingEnabled = True
        Me.direction_cb.Items.AddRange(New Object() {"FROM_BOTTOM", "FROM_TOP", "FROM_LEFT", "FROM_RIGHT", "NONE"})
        Me.direction_cb.Location = New System.Drawing.Point(95, 47)
        Me.direction_cb.Name = "direction_cb"
        Me.direction_cb.Size = New System.Drawing.Size(155, 23)
        Me.direction_cb.TabIndex = 28
        Me.direction_cb.Tag = ""
        Me.direction_cb.Text = "NONE"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(5, 48)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(81, 20)
        Me.Label24.TabIndex = 27
        Me.Label24.Text = "Direction"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(5, 18)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(81, 20)
        Me.Label25.TabIndex = 26
        Me.Label25.Text = "Menu Name"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.Menu_back
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.MenuBack)
        Me.Panel1.Location = New System.Drawing.Point(285, 40)
        Me.Panel1.MinimumSize = New System.Drawing.Size(640, 480)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(642, 482)
        Me.Panel1.TabIndex = 39
        '
        'MenuBack
        '
        Me.MenuBack.AutoScroll = True
        Me.MenuBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MenuBack.ContextMenuStrip = Me.ContextMenuStrip1
        Me.MenuBack.Controls.Add(Me.MenuPicPanel)
        Me.MenuBack.Location = New System.Drawing.Point(1, 1)
        Me.MenuBack.Margin = New System.Windows.Forms.Padding(0)
        Me.MenuBack.Name = "MenuBack"
        Me.MenuBack.Size = New System.Drawing.Size(640, 480)
        Me.MenuBack.TabIndex = 37
        '
        'MenuPicPanel
        '
        Me.MenuPicPanel.AutoScroll = True
        Me.MenuPicPanel.BackColor = System.Drawing.Color.LightGray
        Me.MenuPicPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MenuPicPanel.ContextMenuStrip = Me.ContextMenuStrip1
        Me.MenuPicPanel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MenuPicPanel.Location = New System.Drawing.Point(180, 120)
        Me.MenuPicPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.MenuPicPanel.Name = "MenuPicPanel"
        Me.MenuPicPanel.Size = New System.Drawing.Size(320, 240)
        Me.MenuPicPanel.TabIndex = 1
        '
        'Timer2
        '
        Me.Timer2.Interval = 50
        '
        'MME_form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(941, 678)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Text_preset)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuInfoPanel)
        Me.Controls.Add(Me.ItemPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(949, 712)
        Me.Name = "MME_form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Mohaa Menu Editor V1.0"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.bg_alpha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fg_alpha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label_left, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label_top, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label_width, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label_height, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ItemPanel.ResumeLayout(False)
        Me.ItemPanel.PerformLayout()
        Me.MenuInfoPanel.ResumeLayout(False)
        Me.MenuInfoPanel.PerformLayout()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.MenuBack.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
