Imports System.Drawing.Imaging


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' StartUp runs after InitializeComponent, so any control or menu item it uses is already
        ' created.
        StartUp()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True; components owns MainMenu because
        ' MainMenu was created with Me.components as its container.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MainMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuItem30 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.MenuItem25 = New System.Windows.Forms.MenuItem
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem33 = New System.Windows.Forms.MenuItem
        Me.MenuItem34 = New System.Windows.Forms.MenuItem
        Me.MenuItem35 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem37 = New System.Windows.Forms.MenuItem
        Me.MenuItem38 = New System.Windows.Forms.MenuItem
        Me.MenuItem78 = New System.Windows.Forms.MenuItem
        Me.MenuItem79 = New System.Windows.Forms.MenuItem
        Me.MenuItem26 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem43 = New System.Windows.Forms.MenuItem
        Me.MenuItem45 = New System.Windows.Forms.MenuItem
        Me.MenuItem46 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem47 = New System.Windows.Forms.MenuItem
        Me.MenuItem48 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem50 = New System.Windows.Forms.MenuItem
        Me.MenuItem51 = New System.Windows.Forms.MenuItem
        Me.MenuItem53 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem55 = New System.Windows.Forms.MenuItem
        Me.MenuItem56 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem40 = New System.Windows.Forms.MenuItem
        Me.MenuItem80 = New System.Windows.Forms.MenuItem
        Me.MenuItem41 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem70 = New System.Windows.Forms.MenuItem
        Me.MenuItem71 = New System.Windows.Forms.MenuItem
        Me.MenuItem31 = New System.Windows.Forms.MenuItem
        Me.MenuItem73 = New System.Windows.Forms.MenuItem
        Me.MenuItem81 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem63 = New System.Windows.Forms.MenuItem
        Me.MenuItem64 = New System.Windows.Forms.MenuItem
        Me.MenuItem65 = New System.Windows.Forms.MenuItem
        Me.MenuItem75 = New System.Windows.Forms.MenuItem
        Me.MenuItem76 = New System.Windows.Forms.MenuItem
        Me.MenuItem72 = New System.Windows.Forms.MenuItem
        Me.MenuItem101 = New System.Windows.Forms.MenuItem
        Me.MenuItem57 = New System.Windows.Forms.MenuItem
        Me.MenuItem58 = New System.Windows.Forms.MenuItem
        Me.MenuItem59 = New System.Windows.Forms.MenuItem
        Me.MenuItem61 = New System.Windows.Forms.MenuItem
        Me.MenuItem66 = New System.Windows.Forms.MenuItem
        Me.MenuItem67 = New System.Windows.Forms.MenuItem
        Me.MenuItem68 = New System.Windows.Forms.MenuItem
        Me.MenuItem85 = New System.Windows.Forms.MenuItem
        Me.MenuItem86 = New System.Windows.Forms.MenuItem
        Me.MenuItem87 = New System.Windows.Forms.MenuItem
        Me.MenuItem89 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu
        Me.ContextMenu3 = New System.Windows.Forms.ContextMenu
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.ToolBar2 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton11 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton12 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton13 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton14 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton15 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton16 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton17 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton18 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton19 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton20 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton21 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton22 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton23 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton24 = New System.Windows.Forms.ToolBarButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown
        Me.Button6 = New System.Windows.Forms.Button
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Label31 = New System.Windows.Forms.Label
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.Button8 = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New System.Windows.Forms.Label
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.Label14 = New System.Windows.Forms.Label
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown
        Me.Button9 = New System.Windows.Forms.Button
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.LinkLabel12 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel14 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel15 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel16 = New System.Windows.Forms.LinkLabel
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel13 = New System.Windows.Forms.LinkLabel
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel10 = New System.Windows.Forms.LinkLabel
        Me.Label28 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel17 = New System.Windows.Forms.LinkLabel
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.LinkLabel18 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel19 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel20 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel21 = New System.Windows.Forms.LinkLabel
        Me.Label30 = New System.Windows.Forms.Label
        Me.AxWebBrowser1 = New AxSHDocVw.AxWebBrowser
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem6, Me.MenuItem7, Me.MenuItem8, Me.MenuItem9, Me.MenuItem10, Me.MenuItem57})
        '
        'MenuItem1
        '
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem16, Me.MenuItem17, Me.MenuItem30, Me.MenuItem19, Me.MenuItem20, Me.MenuItem21, Me.MenuItem23, Me.MenuItem25, Me.MenuItem28})
        Me.MenuItem1.Text = "&File"
        Me.MenuItem16.Text = "&New..."
        Me.MenuItem17.Text = "&Open..."
        Me.MenuItem30.Text = "New from Clip&board"
        Me.MenuItem19.Enabled = False
        Me.MenuItem19.Text = "&Save"
        Me.MenuItem20.Enabled = False
        Me.MenuItem20.Text = "Save &As..."
        Me.MenuItem21.Enabled = False
        Me.MenuItem21.Text = "&Close"
        Me.MenuItem23.Enabled = False
        Me.MenuItem23.Text = "&Print..."
        Me.MenuItem25.Enabled = False
        Me.MenuItem25.Text = "Print Pre&view"
        Me.MenuItem28.Text = "E&xit"
        '
        'MenuItem6
        '
        Me.MenuItem6.Enabled = False
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem33, Me.MenuItem34, Me.MenuItem35})
        Me.MenuItem6.Text = "&Edit"
        Me.MenuItem33.Enabled = False
        Me.MenuItem33.Text = "&Undo"
        Me.MenuItem34.Enabled = False
        Me.MenuItem34.Text = "&Copy"
        Me.MenuItem35.Enabled = False
        Me.MenuItem35.Text = "&Paste"
        '
        'MenuItem7
        '
        Me.MenuItem7.Enabled = False
        Me.MenuItem7.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem37, Me.MenuItem38, Me.MenuItem78, Me.MenuItem79, Me.MenuItem26})
        Me.MenuItem7.Text = "&View"
        Me.MenuItem37.Enabled = False
        Me.MenuItem37.Text = "&Fit to Window"
        Me.MenuItem38.Enabled = False
        Me.MenuItem38.Text = "&Actual Size"
        Me.MenuItem78.Text = "&Previous Picture"
        Me.MenuItem79.Text = "&Next Picture"
        Me.MenuItem26.Enabled = False
        Me.MenuItem26.Text = "Picture &Details"
        '
        'MenuItem8
        '
        Me.MenuItem8.Enabled = False
        Me.MenuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem11, Me.MenuItem12, Me.MenuItem13, Me.MenuItem14, Me.MenuItem15, Me.MenuItem41})
        Me.MenuItem8.Text = "&Image"
        '
        'MenuItem11
        '
        Me.MenuItem11.Enabled = False
        Me.MenuItem11.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem43, Me.MenuItem45, Me.MenuItem46})
        Me.MenuItem11.Text = "&Rotate"
        Me.MenuItem43.Text = "90° &Right"
        Me.MenuItem45.Text = "90° &Left"
        Me.MenuItem46.Text = "&180°"
        '
        'MenuItem12
        '
        Me.MenuItem12.Enabled = False
        Me.MenuItem12.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem47, Me.MenuItem48})
        Me.MenuItem12.Text = "&Flip"
        Me.MenuItem47.Text = "&Horizontal"
        Me.MenuItem48.Text = "&Vertical"
        '
        'MenuItem13
        '
        Me.MenuItem13.Enabled = False
        Me.MenuItem13.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem50, Me.MenuItem51, Me.MenuItem53})
        Me.MenuItem13.Text = "&Colors"
        Me.MenuItem50.Text = "&Grayscale"
        Me.MenuItem51.Text = "&Invert"
        Me.MenuItem53.Text = "&Sepia"
        '
        'MenuItem14
        '
        Me.MenuItem14.Enabled = False
        Me.MenuItem14.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem55, Me.MenuItem56})
        Me.MenuItem14.Text = "&Adjust"
        Me.MenuItem55.Text = "&Brightness..."
        Me.MenuItem56.Text = "&Contrast..."
        '
        'MenuItem15
        '
        Me.MenuItem15.Enabled = False
        Me.MenuItem15.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem40, Me.MenuItem80})
        Me.MenuItem15.Text = "&Canvas"
        Me.MenuItem40.Enabled = False
        Me.MenuItem40.Text = "&Resize..."
        Me.MenuItem80.Enabled = False
        Me.MenuItem80.Text = "C&rop..."
        Me.MenuItem41.Enabled = False
        Me.MenuItem41.Text = "Add &Text..."
        '
        'MenuItem9
        '
        Me.MenuItem9.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem70, Me.MenuItem71, Me.MenuItem31, Me.MenuItem73, Me.MenuItem81})
        Me.MenuItem9.Text = "F&avorites"
        Me.MenuItem70.Text = "&Show Favorites"
        Me.MenuItem71.Text = "&Refresh"
        Me.MenuItem31.Text = "&Open Favorite..."
        Me.MenuItem73.Text = "&Add Image..."
        Me.MenuItem81.Enabled = False
        Me.MenuItem81.Text = "Add &Current Picture"
        '
        'MenuItem10
        '
        Me.MenuItem10.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem63, Me.MenuItem75, Me.MenuItem76, Me.MenuItem72, Me.MenuItem101})
        Me.MenuItem10.Text = "&Tools"
        '
        'MenuItem63
        '
        Me.MenuItem63.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem64, Me.MenuItem65})
        Me.MenuItem63.Text = "&Toolbars"
        Me.MenuItem64.Checked = True
        Me.MenuItem64.Text = "&Standard Buttons"
        Me.MenuItem65.Checked = True
        Me.MenuItem65.Text = "&View Buttons"
        Me.MenuItem75.Checked = True
        Me.MenuItem75.Text = "Task &Pane"
        Me.MenuItem76.Text = "Search the &Web"
        Me.MenuItem72.Text = "Close Web &Browser"
        Me.MenuItem101.Text = "&Options..."
        '
        'MenuItem57
        '
        Me.MenuItem57.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem58, Me.MenuItem59, Me.MenuItem61})
        Me.MenuItem57.Text = "&Help"
        Me.MenuItem58.Text = "&Help Topics"
        Me.MenuItem59.Text = "FirePaint &Products"
        Me.MenuItem61.Text = "&About FirePaint"
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem66, Me.MenuItem67, Me.MenuItem68})
        Me.MenuItem66.Text = "&Open"
        Me.MenuItem67.Text = "&Delete"
        Me.MenuItem68.Text = "&Refresh"
        '
        'ContextMenu3
        '
        Me.ContextMenu3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem85, Me.MenuItem86, Me.MenuItem87, Me.MenuItem89})
        Me.MenuItem85.Text = "&Copy"
        Me.MenuItem86.Text = "&Paste"
        Me.MenuItem87.Text = "C&rop..."
        Me.MenuItem89.Text = "Picture &Details"
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10, Me.ToolBarButton11, Me.ToolBarButton12, Me.ToolBarButton13, Me.ToolBarButton14, Me.ToolBarButton15, Me.ToolBarButton16})
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton2.Text = "Open"
        Me.ToolBarButton3.Enabled = False
        Me.ToolBarButton3.Text = "Save"
        Me.ToolBarButton4.Enabled = False
        Me.ToolBarButton4.Text = "Print"
        Me.ToolBarButton5.Enabled = False
        Me.ToolBarButton5.Text = "Preview"
        Me.ToolBarButton6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Enabled = False
        Me.ToolBarButton7.Text = "Undo"
        Me.ToolBarButton8.Enabled = False
        Me.ToolBarButton8.Text = "Copy"
        Me.ToolBarButton9.Enabled = False
        Me.ToolBarButton9.Text = "Paste"
        Me.ToolBarButton10.Enabled = False
        Me.ToolBarButton10.Text = "Crop"
        Me.ToolBarButton11.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton12.Enabled = False
        Me.ToolBarButton12.Text = "Rotate right"
        Me.ToolBarButton13.Enabled = False
        Me.ToolBarButton13.Text = "Rotate left"
        Me.ToolBarButton14.Enabled = False
        Me.ToolBarButton14.Text = "Flip H"
        Me.ToolBarButton15.Enabled = False
        Me.ToolBarButton15.Text = "Flip V"
        Me.ToolBarButton16.Text = "Help"
        '
        'ToolBar2
        '
        Me.ToolBar2.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar2.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton17, Me.ToolBarButton18, Me.ToolBarButton19, Me.ToolBarButton20, Me.ToolBarButton21, Me.ToolBarButton22, Me.ToolBarButton23, Me.ToolBarButton24})
        Me.ToolBar2.ShowToolTips = True
        Me.ToolBar2.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        Me.ToolBarButton17.Enabled = False
        Me.ToolBarButton17.Text = "Fit"
        Me.ToolBarButton18.Enabled = False
        Me.ToolBarButton18.Text = "Actual size"
        Me.ToolBarButton19.Enabled = False
        Me.ToolBarButton19.Text = "Details"
        Me.ToolBarButton20.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton21.Text = "Favorites"
        Me.ToolBarButton22.Text = "Web search"
        Me.ToolBarButton23.Text = "Options"
        Me.ToolBarButton24.Text = "About"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox21, Me.GroupBox7, Me.GroupBox6, Me.GroupBox5, Me.Panel14, Me.GroupBox12, Me.GroupBox3, Me.GroupBox4, Me.Panel3, Me.Panel9, Me.Panel4, Me.Panel11, Me.Panel10, Me.Panel13, Me.Panel12})
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Size = New System.Drawing.Size(200, 500)
        '
        'Panel12
        '
        Me.Panel12.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button6, Me.NumericUpDown7, Me.Label2, Me.NumericUpDown6, Me.Label1})
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel12.Size = New System.Drawing.Size(200, 100)
        Me.Panel12.Visible = False
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Text = "Width"
        Me.NumericUpDown6.Dock = System.Windows.Forms.DockStyle.Top
        Me.NumericUpDown6.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.NumericUpDown6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown6.Value = New Decimal(New Integer() {640, 0, 0, 0})
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Text = "Height"
        Me.NumericUpDown7.Dock = System.Windows.Forms.DockStyle.Top
        Me.NumericUpDown7.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.NumericUpDown7.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown7.Value = New Decimal(New Integer() {480, 0, 0, 0})
        Me.Button6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button6.Text = "Create"
        '
        'Panel13
        '
        Me.Panel13.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button5, Me.Button4, Me.TextBox7, Me.Label7, Me.TextBox5, Me.Label6, Me.TextBox6, Me.Label5, Me.TextBox2, Me.Label4})
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel13.Size = New System.Drawing.Size(200, 200)
        Me.Panel13.Visible = False
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Text = "X"
        Me.TextBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.Text = "Y"
        Me.TextBox6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label6.Text = "Width"
        Me.TextBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label7.Text = "Height"
        Me.TextBox7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button4.Text = "Crop"
        Me.Button5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button5.Text = "Cancel"
        '
        'Panel10
        '
        Me.Panel10.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button7, Me.CheckBox2, Me.NumericUpDown2, Me.Label9, Me.NumericUpDown1, Me.Label8})
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Size = New System.Drawing.Size(200, 125)
        Me.Panel10.Visible = False
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label8.Text = "Width"
        Me.NumericUpDown1.Dock = System.Windows.Forms.DockStyle.Top
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Value = New Decimal(New Integer() {640, 0, 0, 0})
        Me.Label9.AutoSize = True
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label9.Text = "Height"
        Me.NumericUpDown2.Dock = System.Windows.Forms.DockStyle.Top
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown2.Value = New Decimal(New Integer() {480, 0, 0, 0})
        Me.CheckBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.CheckBox2.Text = "Keep proportions"
        Me.Button7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button7.Text = "Resize"
        '
        'Panel11
        '
        Me.Panel11.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button8, Me.TrackBar1, Me.Label31})
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Size = New System.Drawing.Size(200, 100)
        Me.Panel11.Visible = False
        Me.Label31.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label31.Text = "Brightness"
        Me.TrackBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TrackBar1.Maximum = 100
        Me.TrackBar1.Minimum = -100
        Me.TrackBar1.TickFrequency = 20
        Me.Button8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button8.Text = "Apply"
        '
        'Panel4
        '
        Me.Panel4.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button9, Me.NumericUpDown5, Me.Label14, Me.NumericUpDown4, Me.Label13, Me.NumericUpDown3, Me.Label12, Me.ComboBox1, Me.Label11, Me.TextBox4, Me.Label10})
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Size = New System.Drawing.Size(200, 215)
        Me.Panel4.Visible = False
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label10.Text = "Text"
        Me.TextBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label11.Text = "Font"
        Me.ComboBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label12.AutoSize = True
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label12.Text = "Size"
        Me.NumericUpDown3.Dock = System.Windows.Forms.DockStyle.Top
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown3.Value = New Decimal(New Integer() {12, 0, 0, 0})
        Me.Label13.AutoSize = True
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label13.Text = "X"
        Me.NumericUpDown4.Dock = System.Windows.Forms.DockStyle.Top
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.NumericUpDown4.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown4.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Label14.AutoSize = True
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label14.Text = "Y"
        Me.NumericUpDown5.Dock = System.Windows.Forms.DockStyle.Top
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.NumericUpDown5.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown5.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Button9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button9.Text = "Add"
        '
        'Panel9
        '
        Me.Panel9.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button11, Me.Button10, Me.TextBox12, Me.Label20, Me.CheckBox5})
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Size = New System.Drawing.Size(200, 110)
        Me.Panel9.Visible = False
        Me.CheckBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.CheckBox5.Text = "Don't ask to save changes"
        Me.Label20.AutoSize = True
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label20.Text = "Favorites folder"
        Me.TextBox12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button10.Text = "Browse..."
        Me.Button11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button11.Text = "OK"
        '
        'Panel3
        '
        Me.Panel3.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox10, Me.Label19, Me.TextBox9, Me.Label18, Me.TextBox8, Me.Label17, Me.TextBox11, Me.Label16, Me.TextBox13, Me.Label15, Me.Label3})
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Size = New System.Drawing.Size(200, 210)
        Me.Panel3.Visible = False
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label15.AutoSize = True
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label15.Text = "Name"
        Me.TextBox13.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextBox13.ReadOnly = True
        Me.Label16.AutoSize = True
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label16.Text = "Extension"
        Me.TextBox11.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextBox11.ReadOnly = True
        Me.Label17.AutoSize = True
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label17.Text = "Width"
        Me.TextBox8.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextBox8.ReadOnly = True
        Me.Label18.AutoSize = True
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label18.Text = "Height"
        Me.TextBox9.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextBox9.ReadOnly = True
        Me.Label19.AutoSize = True
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label19.Text = "Folder"
        Me.TextBox10.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextBox10.ReadOnly = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.AddRange(New System.Windows.Forms.Control() {Me.LinkLabel8, Me.LinkLabel7, Me.LinkLabel6})
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox4.Size = New System.Drawing.Size(200, 90)
        Me.GroupBox4.Text = "File Tasks"
        Me.LinkLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel6.Text = "Open a picture"
        Me.LinkLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel7.Text = "New picture"
        Me.LinkLabel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel8.Text = "Paste as new picture"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.LinkLabel5, Me.LinkLabel4, Me.LinkLabel3, Me.LinkLabel2})
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Size = New System.Drawing.Size(200, 112)
        Me.GroupBox3.Text = "Picture Tasks"
        Me.LinkLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel2.Enabled = False
        Me.LinkLabel2.Text = "Save this picture"
        Me.LinkLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel3.Enabled = False
        Me.LinkLabel3.Text = "Print this picture"
        Me.LinkLabel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel4.Enabled = False
        Me.LinkLabel4.Text = "Rotate clockwise"
        Me.LinkLabel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel5.Enabled = False
        Me.LinkLabel5.Text = "Rotate counter-clockwise"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.AddRange(New System.Windows.Forms.Control() {Me.LinkLabel16, Me.LinkLabel15, Me.LinkLabel14, Me.LinkLabel12})
        Me.GroupBox12.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox12.Size = New System.Drawing.Size(200, 112)
        Me.GroupBox12.Text = "Edit Tasks"
        Me.LinkLabel12.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel12.Enabled = False
        Me.LinkLabel12.Text = "Crop"
        Me.LinkLabel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel14.Enabled = False
        Me.LinkLabel14.Text = "Resize"
        Me.LinkLabel15.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel15.Enabled = False
        Me.LinkLabel15.Text = "Brightness"
        Me.LinkLabel16.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel16.Enabled = False
        Me.LinkLabel16.Text = "Add text"
        '
        'Panel14
        '
        Me.Panel14.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button3, Me.Button2})
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel14.Size = New System.Drawing.Size(200, 50)
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button2.Tag = "Auto"
        Me.Button2.Text = "Fit"
        Me.Button3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button3.Text = "Actual size"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.AddRange(New System.Windows.Forms.Control() {Me.TreeView1, Me.LinkLabel13, Me.LinkLabel1})
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox5.Size = New System.Drawing.Size(200, 190)
        Me.GroupBox5.Text = "Favorites"
        Me.LinkLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel1.Text = "Add image to favorites"
        Me.LinkLabel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel13.Text = "Open a favorite"
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TreeView1.ContextMenu = Me.ContextMenu2
        Me.TreeView1.Size = New System.Drawing.Size(188, 120)
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label28, Me.LinkLabel10, Me.LinkLabel9})
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox6.Size = New System.Drawing.Size(200, 90)
        Me.GroupBox6.Text = "Web"
        Me.LinkLabel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel9.Text = "FirePaint products"
        Me.LinkLabel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel10.Text = "Search the web"
        Me.Label28.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Text = "Close web browser"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.AddRange(New System.Windows.Forms.Control() {Me.LinkLabel17, Me.LinkLabel11})
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox7.Size = New System.Drawing.Size(200, 68)
        Me.GroupBox7.Text = "Help"
        Me.LinkLabel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel11.Text = "Help topics"
        Me.LinkLabel17.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel17.Text = "About FirePaint"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.AddRange(New System.Windows.Forms.Control() {Me.LinkLabel21, Me.LinkLabel20, Me.LinkLabel19, Me.LinkLabel18})
        Me.GroupBox21.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox21.Size = New System.Drawing.Size(200, 112)
        Me.GroupBox21.Text = "Settings"
        Me.LinkLabel18.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel18.Text = "Options"
        Me.LinkLabel19.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel19.Text = "Hide task pane"
        Me.LinkLabel20.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel20.Text = "Standard buttons"
        Me.LinkLabel21.Dock = System.Windows.Forms.DockStyle.Top
        Me.LinkLabel21.Text = "View buttons"
        '
        'Label30
        '
        Me.Label30.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label30.Text = "The picture has unsaved changes."
        Me.Label30.Visible = False
        '
        'AxWebBrowser1
        '
        Me.AxWebBrowser1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.AxWebBrowser1.Size = New System.Drawing.Size(800, 250)
        Me.AxWebBrowser1.Visible = False
        '
        'dlgOpen
        '
        Me.dlgOpen.Filter = "Pictures (*.jpg;*.jpeg;*.jpe;*.jfif;*.gif;*.tif;*.tiff;*.png;*.tga;*.bmp;*.dib)|*.jpg;*.jpeg;*.jpe;*.jfif;*.gif;*.tif;*.tiff;*.png;*.tga;*.bmp;*.dib|All files (*.*)|*.*"
        '
        'dlgSave
        '
        Me.dlgSave.Filter = "PNG (*.png)|*.png|JPEG (*.jpg)|*.jpg|Windows Bitmap (*.bmp)|*.bmp|GIF (*.gif)|*.gif|TIFF (*.tif)|*.tif"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Pictures (*.jpg;*.jpeg;*.jpe;*.jfif;*.gif;*.tif;*.tiff;*.png;*.tga;*.bmp;*.dib)|*.jpg;*.jpeg;*.jpe;*.jfif;*.gif;*.tif;*.tiff;*.png;*.tga;*.bmp;*.dib|All files (*.*)|*.*"
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel1, Me.AxWebBrowser1, Me.Label30, Me.ToolBar2, Me.ToolBar1})
        Me.IsMdiContainer = True
        Me.Menu = Me.MainMenu
        Me.Text = "FirePaint 2005"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
