<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CountPrograms = New System.Windows.Forms.Label()
        Me.TimeComplex = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.TheComplex = New System.Windows.Forms.ListView()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ListView3 = New System.Windows.Forms.ListView()
        Me.ListView4 = New System.Windows.Forms.ListView()
        Me.ListView5 = New System.Windows.Forms.ListView()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.ListBox6 = New System.Windows.Forms.ListBox()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        '
        'TabPage1: the device
        '
        Me.TabPage1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label8, Me.Label2, Me.Button1, Me.Button3, Me.Button4, Me.Button2, Me.PictureBox10, Me.Label18, Me.ProgressBar1, Me.Label3, Me.ListView4, Me.Label4, Me.Label22, Me.Label19, Me.Label5, Me.CountPrograms, Me.Label1, Me.TimeComplex, Me.Label6, Me.TheComplex})
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Device"
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(10, 10)
        Me.Label8.Name = "Label8"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 40)
        Me.Label2.Name = "Label2"
        Me.Button1.AllowDrop = True
        Me.Button1.Location = New System.Drawing.Point(10, 65)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 40)
        Me.Button3.AllowDrop = True
        Me.Button3.Location = New System.Drawing.Point(170, 65)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(150, 40)
        Me.Button4.AllowDrop = True
        Me.Button4.Location = New System.Drawing.Point(330, 65)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(150, 40)
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(490, 65)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 40)
        Me.PictureBox10.Image = My.Resources.Resources.device
        Me.PictureBox10.Location = New System.Drawing.Point(630, 35)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox10.Visible = False
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(700, 78)
        Me.Label18.Name = "Label18"
        Me.ProgressBar1.Location = New System.Drawing.Point(10, 115)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(600, 20)
        Me.ProgressBar1.Visible = False
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 145)
        Me.Label3.Name = "Label3"
        Me.ListView4.Location = New System.Drawing.Point(10, 170)
        Me.ListView4.MultiSelect = False
        Me.ListView4.Name = "ListView4"
        Me.ListView4.Size = New System.Drawing.Size(300, 420)
        Me.ListView4.SmallImageList = Me.ImageList3
        Me.ListView4.LargeImageList = Me.ImageList3
        Me.ListView4.View = System.Windows.Forms.View.List
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(330, 145)
        Me.Label4.Name = "Label4"
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(330, 175)
        Me.Label22.Name = "Label22"
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(520, 175)
        Me.Label19.Name = "Label19"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(330, 200)
        Me.Label5.Name = "Label5"
        Me.CountPrograms.AutoSize = True
        Me.CountPrograms.Location = New System.Drawing.Point(520, 200)
        Me.CountPrograms.Name = "CountPrograms"
        Me.CountPrograms.Text = "0"
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(330, 225)
        Me.Label1.Name = "Label1"
        Me.TimeComplex.AutoSize = True
        Me.TimeComplex.Location = New System.Drawing.Point(520, 225)
        Me.TimeComplex.Name = "TimeComplex"
        Me.TimeComplex.Text = "00:00:00"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(330, 255)
        Me.Label6.Name = "Label6"
        Me.TheComplex.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader15, Me.ColumnHeader16})
        Me.TheComplex.FullRowSelect = True
        Me.TheComplex.Location = New System.Drawing.Point(330, 280)
        Me.TheComplex.Name = "TheComplex"
        Me.TheComplex.Size = New System.Drawing.Size(600, 310)
        Me.TheComplex.View = System.Windows.Forms.View.Details
        Me.ColumnHeader15.Text = "#"
        Me.ColumnHeader15.Width = 40
        Me.ColumnHeader16.Width = 520
        '
        'TabPage2: the complex editor
        '
        Me.TabPage2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label14, Me.ComboBox1, Me.Label26, Me.TextBox2, Me.TreeView1, Me.PictureBox5, Me.PictureBox4, Me.PictureBox3, Me.PictureBox6, Me.PictureBox16, Me.Label9, Me.PictureBox1, Me.PictureBox2, Me.Label10, Me.TextBox1, Me.Label12, Me.ListView1, Me.PictureBox7, Me.PictureBox8, Me.PictureBox9, Me.Label11, Me.ComboBox2, Me.Label15, Me.Label17, Me.Label16, Me.ListView3, Me.PictureBox12, Me.PictureBox13, Me.PictureBox14, Me.Label13, Me.ListBox2, Me.ListBox1, Me.ListBox3, Me.ListBox5, Me.ListBox6, Me.ListView2, Me.ListView5})
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Complexes"
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 10)
        Me.Label14.Name = "Label14"
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(10, 32)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(300, 21)
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(10, 65)
        Me.Label26.Name = "Label26"
        Me.TextBox2.Location = New System.Drawing.Point(90, 62)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(220, 20)
        Me.TreeView1.HideSelection = False
        Me.TreeView1.Location = New System.Drawing.Point(10, 90)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(300, 360)
        Me.PictureBox5.Image = My.Resources.Resources.new_complex
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Location = New System.Drawing.Point(10, 456)
        Me.PictureBox4.Image = My.Resources.Resources.edit
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Location = New System.Drawing.Point(50, 456)
        Me.PictureBox3.Image = My.Resources.Resources.Del_Pr
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Location = New System.Drawing.Point(90, 456)
        Me.PictureBox6.Image = My.Resources.Resources.export
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Location = New System.Drawing.Point(198, 456)
        Me.PictureBox16.Image = My.Resources.Resources.import
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Location = New System.Drawing.Point(238, 456)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(320, 10)
        Me.Label9.Name = "Label9"
        Me.PictureBox1.Image = My.Resources.Resources.new_complex
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Location = New System.Drawing.Point(320, 40)
        Me.PictureBox2.Image = My.Resources.Resources.save_complex
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Location = New System.Drawing.Point(360, 40)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(410, 35)
        Me.Label10.Name = "Label10"
        Me.TextBox1.Location = New System.Drawing.Point(410, 55)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(310, 20)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(320, 85)
        Me.Label12.Name = "Label12"
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(320, 105)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(400, 300)
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ColumnHeader1.Text = "#"
        Me.ColumnHeader1.Width = 30
        Me.ColumnHeader2.Width = 170
        Me.ColumnHeader3.Width = 110
        Me.ColumnHeader4.Width = 80
        Me.PictureBox7.Image = My.Resources.Resources.up
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Location = New System.Drawing.Point(728, 105)
        Me.PictureBox8.Image = My.Resources.Resources.down
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Location = New System.Drawing.Point(728, 145)
        Me.PictureBox9.Image = My.Resources.Resources.Del_Pr
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Location = New System.Drawing.Point(728, 185)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(320, 415)
        Me.Label11.Name = "Label11"
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.ComboBox2.Location = New System.Drawing.Point(600, 412)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(60, 21)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(320, 445)
        Me.Label15.Name = "Label15"
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(600, 445)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "00:00:00"
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(770, 10)
        Me.Label16.Name = "Label16"
        Me.ListView3.Location = New System.Drawing.Point(770, 35)
        Me.ListView3.MultiSelect = False
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(170, 370)
        Me.ListView3.SmallImageList = Me.ImageList3
        Me.ListView3.LargeImageList = Me.ImageList3
        Me.ListView3.View = System.Windows.Forms.View.List
        Me.PictureBox12.Image = My.Resources.Resources.import
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Location = New System.Drawing.Point(770, 412)
        Me.PictureBox13.Image = My.Resources.Resources.export
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Location = New System.Drawing.Point(810, 412)
        Me.PictureBox14.Image = My.Resources.Resources.Del_Pr
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Location = New System.Drawing.Point(850, 412)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 495)
        Me.Label13.Name = "Label13"
        Me.ListBox2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListBox2.HorizontalScrollbar = True
        Me.ListBox2.Location = New System.Drawing.Point(10, 515)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(930, 82)
        'Work lists that the code fills and a user doesn't read
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Visible = False
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Visible = False
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Visible = False
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Visible = False
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Visible = False
        Me.ListView5.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.ListView5.Name = "ListView5"
        Me.ListView5.Visible = False
        '
        'TabPage3: the options
        '
        Me.TabPage3.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label7, Me.Label20, Me.ComboBox3, Me.Label21, Me.TextBox3})
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "Options"
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(10, 10)
        Me.Label7.Name = "Label7"
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 43)
        Me.Label20.Name = "Label20"
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Items.AddRange(New Object() {"Русский", "English", "Ελληνικά"})
        Me.ComboBox3.Location = New System.Drawing.Point(200, 40)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(200, 21)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 80)
        Me.Label21.Name = "Label21"
        Me.TextBox3.Location = New System.Drawing.Point(10, 105)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(600, 150)
        '
        'TabPage4: the help
        '
        Me.TabPage4.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label23, Me.WebBrowser1, Me.Label24})
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "Help"
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(10, 10)
        Me.Label23.Name = "Label23"
        Me.WebBrowser1.Location = New System.Drawing.Point(10, 35)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(920, 520)
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(10, 565)
        Me.Label24.Name = "Label24"
        '
        'The picture buttons
        '
        For Each box As System.Windows.Forms.PictureBox In New System.Windows.Forms.PictureBox() {Me.PictureBox1, Me.PictureBox2, Me.PictureBox3, Me.PictureBox4, Me.PictureBox5, Me.PictureBox6, Me.PictureBox7, Me.PictureBox8, Me.PictureBox9, Me.PictureBox12, Me.PictureBox13, Me.PictureBox14, Me.PictureBox16}
            box.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            box.Size = New System.Drawing.Size(34, 34)
        Next
        Me.PictureBox3.Visible = False
        Me.PictureBox4.Visible = False
        Me.PictureBox5.Visible = False
        Me.PictureBox6.Visible = False
        Me.PictureBox16.Visible = False
        '
        'Components
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        Me.ImageList3.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList3.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Text = "Copy"
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.CopyToolStripMenuItem1.Name = "CopyToolStripMenuItem1"
        Me.CopyToolStripMenuItem1.Text = "Copy"
        ' The program's data paths are relative to the working folder, which the file dialogs
        ' must leave where it was.
        Me.OpenFileDialog1.RestoreDirectory = True
        Me.SaveFileDialog1.RestoreDirectory = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(960, 640)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Form1"
        Me.Text = "Norvatro"
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

End Class
