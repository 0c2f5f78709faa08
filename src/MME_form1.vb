' Declares the designer-managed part of a Windows Forms window: its menu items, input controls,
' labels, panels and timers as WithEvents fields, plus plain fields that hold editing and layout
' state. The Dispose override releases the designer's component container before the base form
' cleans up. Because the class is Partial, every field here, private ones included, is visible to
' all other parts of the same class.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports DevIL


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MME_form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only for an explicit Dispose call, not during finalization,
        ' so owned components are released only then. The Nothing check covers a form whose
        ' designer never created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not disposing is True, so the form's own handle and base
        ' resources are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses on these fields receive their events. Assigning
    ''' a new object to such a field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Text_preset As System.Windows.Forms.TextBox
    Friend WithEvents MenuInfoPanel As System.Windows.Forms.Panel
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents MenuWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents MenuHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents direction_cb As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents MenuAlign_cb As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents MenuBorder_cb As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents MenuName_tb As System.Windows.Forms.TextBox
    Friend WithEvents MenuBack As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents NToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SendToBackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BringToFrontToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Gfont_cb As System.Windows.Forms.ComboBox
    Friend WithEvents FontsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextAlign_cb As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreferencesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveAsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RenderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handlers can touch these controls
    ''' directly without marshalling.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ItemLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnlockItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ulockall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Clone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxClone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents showitems As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Like Timer1, this timer ticks on the UI thread. Each timer's interval and enabled state is
    ''' set independently.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

    ''' <summary>
    ''' As a Point structure it starts at (0,0), not Nothing, so reading it before any assignment
    ''' gives the form's top-left corner rather than failing.
    ''' </summary>
    Private mouseDownLocation As System.Drawing.Point
    Private makectrl As Integer
    Private sizectrl As Boolean
    Private StartX As Integer
    Private StartY As Integer
    Private Dragging As Boolean
    ''' <summary>
    ''' String fields such as this one start as Nothing until assigned, which differs from an empty
    ''' string when compared with Is Nothing.
    ''' </summary>
    Private menuname As String
    Public basepath As String
    Private loading As Boolean
    Private resize_drag As Boolean
    Private virtualres As Boolean
    ''' <summary>
    ''' This field and the other Public fields can be read and changed from outside the form, so any
    ''' code holding a reference to the form can alter them.
    ''' </summary>
    Public Mindex As Integer
    ''' <summary>
    ''' The qualified name refers to a type nested inside this form class. The field starts as
    ''' Nothing.
    ''' </summary>
    Public lastmenuitem As MME_form1.Menuitem
    Public control_ck As Boolean
    ''' <summary>
    ''' This Size field and the two that follow start as Size.Empty, with width and height both 0.
    ''' </summary>
    Private startsize As System.Drawing.Size
    Private init_size As System.Drawing.Size
    Private init_panel1_size As System.Drawing.Size
    Private Ofilename As String
    ''' <summary>
    ''' sel_items starts with its one empty slot, the state that selecting the menu row leaves,
    ''' which add_selected treats as "nothing selected".
    ''' </summary>
    Private sel_items(0) As System.Windows.Forms.Control
    ''' <summary>
    ''' An unassigned Color field holds Color.Empty, which has zero alpha and compares unequal to
    ''' every named color, including Black and Transparent.
    ''' </summary>
    Private ItemBackColor As System.Drawing.Color
    Private ItemForeColor As System.Drawing.Color
    ''' <summary>
    ''' These Boolean fields start False, as do the other Boolean state fields here.
    ''' </summary>
    Private ItemColorRandomBack As Boolean
    Private ItemColorRandomFore As Boolean
    Private imagetags As Boolean
    Private checkask As Boolean
    Private key_allow As Boolean
    ''' <summary>
    ''' A Decimal stores base-ten fractions exactly; a scale such as 0.1 keeps its exact value
    ''' instead of a binary approximation. It starts at 0 until assigned.
    ''' </summary>
    Public renderscale As Decimal
    ''' <summary>
    ''' Like the other Integer fields, it starts at 0.
    ''' </summary>
    Private splashtimer As Integer

End Class
