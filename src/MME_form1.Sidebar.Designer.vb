Partial Class MME_form1
	Inherits System.Windows.Forms.Form

	Friend WithEvents MenuPicPanel As System.Windows.Forms.Panel
	Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip

	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents name_tb As System.Windows.Forms.TextBox
	Friend WithEvents Title_tb As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents class_cb As System.Windows.Forms.ComboBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Cmd_tb As System.Windows.Forms.TextBox
	Friend WithEvents cvar_tb As System.Windows.Forms.TextBox
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents LabelBorder_cb As System.Windows.Forms.ComboBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents bgcolor_label As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents bg_alpha As System.Windows.Forms.NumericUpDown
	Friend WithEvents fg_alpha As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents fgcolor_label As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents label_left As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents label_top As System.Windows.Forms.NumericUpDown
	Friend WithEvents label_width As System.Windows.Forms.NumericUpDown
	Friend WithEvents label_height As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents label_textbox As System.Windows.Forms.TextBox
	Friend WithEvents ItemPanel As System.Windows.Forms.Panel
	Friend WithEvents ListView1 As System.Windows.Forms.ListView
End Class
