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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.but_copy = New System.Windows.Forms.Button()
        Me.but_paste = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.About = New System.Windows.Forms.TabPage()
        Me.abouttext = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.whatsnewbox = New System.Windows.Forms.TextBox()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.but_exit = New System.Windows.Forms.Button()
        Me.but_quit = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.but_clear = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.enctype = New System.Windows.Forms.ComboBox()
        Me.encodedo = New System.Windows.Forms.ComboBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.About.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'but_copy
        '
        Me.but_copy.BackColor = System.Drawing.Color.DimGray
        Me.but_copy.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.but_copy.ForeColor = System.Drawing.Color.White
        Me.but_copy.Location = New System.Drawing.Point(14, 560)
        Me.but_copy.Name = "but_copy"
        Me.but_copy.Size = New System.Drawing.Size(113, 23)
        Me.but_copy.TabIndex = 1
        Me.but_copy.Text = "Copy (CTRL + C)"
        Me.but_copy.UseVisualStyleBackColor = False
        '
        'but_paste
        '
        Me.but_paste.BackColor = System.Drawing.Color.DimGray
        Me.but_paste.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.but_paste.ForeColor = System.Drawing.Color.White
        Me.but_paste.Location = New System.Drawing.Point(133, 560)
        Me.but_paste.Name = "but_paste"
        Me.but_paste.Size = New System.Drawing.Size(103, 23)
        Me.but_paste.TabIndex = 2
        Me.but_paste.Text = "Past"
        Me.but_paste.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.About)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(12, 27)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(20, 3)
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(486, 527)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Black
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(478, 501)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Writer"
        Me.TabPage1.ToolTipText = "Writer"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.White
        Me.TextBox2.Location = New System.Drawing.Point(6, 258)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox2.Size = New System.Drawing.Size(466, 237)
        Me.TextBox2.TabIndex = 8
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Black
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.White
        Me.TextBox1.Location = New System.Drawing.Point(6, 6)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(466, 246)
        Me.TextBox1.TabIndex = 7
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Black
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.ListView1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(478, 501)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "History"
        Me.TabPage2.ToolTipText = "History"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 485)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(281, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Clicking on text will copy to clipboard and set text to Writer"
        '
        'ListView1
        '
        Me.ListView1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView1.BackColor = System.Drawing.Color.Black
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.ForeColor = System.Drawing.Color.White
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.HotTracking = True
        Me.ListView1.HoverSelection = True
        Me.ListView1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.ListView1.Location = New System.Drawing.Point(6, 6)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(5)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.RightToLeftLayout = True
        Me.ListView1.Size = New System.Drawing.Size(469, 474)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.List
        '
        'About
        '
        Me.About.BackColor = System.Drawing.Color.Black
        Me.About.Controls.Add(Me.abouttext)
        Me.About.Location = New System.Drawing.Point(4, 22)
        Me.About.Name = "About"
        Me.About.Padding = New System.Windows.Forms.Padding(3)
        Me.About.Size = New System.Drawing.Size(478, 501)
        Me.About.TabIndex = 2
        Me.About.Text = "About"
        Me.About.ToolTipText = "About Quick Danish Letters"
        '
        'abouttext
        '
        Me.abouttext.BackColor = System.Drawing.Color.Black
        Me.abouttext.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.abouttext.ForeColor = System.Drawing.Color.White
        Me.abouttext.Location = New System.Drawing.Point(8, 8)
        Me.abouttext.Margin = New System.Windows.Forms.Padding(5)
        Me.abouttext.Multiline = True
        Me.abouttext.Name = "abouttext"
        Me.abouttext.ReadOnly = True
        Me.abouttext.Size = New System.Drawing.Size(462, 485)
        Me.abouttext.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Black
        Me.TabPage3.Controls.Add(Me.whatsnewbox)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(478, 501)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "Whats New"
        Me.TabPage3.ToolTipText = "Whats New"
        '
        'whatsnewbox
        '
        Me.whatsnewbox.BackColor = System.Drawing.Color.Black
        Me.whatsnewbox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.whatsnewbox.ForeColor = System.Drawing.Color.White
        Me.whatsnewbox.Location = New System.Drawing.Point(8, 8)
        Me.whatsnewbox.Margin = New System.Windows.Forms.Padding(5)
        Me.whatsnewbox.Multiline = True
        Me.whatsnewbox.Name = "whatsnewbox"
        Me.whatsnewbox.ReadOnly = True
        Me.whatsnewbox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.whatsnewbox.Size = New System.Drawing.Size(465, 485)
        Me.whatsnewbox.TabIndex = 2
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipText = "Click to open"
        Me.NotifyIcon1.BalloonTipTitle = "Quick Danish Letters"
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Quick Danish Letters"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.BackColor = System.Drawing.Color.Black
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(104, 48)
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'but_exit
        '
        Me.but_exit.BackColor = System.Drawing.Color.DimGray
        Me.but_exit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.but_exit.ForeColor = System.Drawing.Color.White
        Me.but_exit.Location = New System.Drawing.Point(437, 560)
        Me.but_exit.Name = "but_exit"
        Me.but_exit.Size = New System.Drawing.Size(63, 23)
        Me.but_exit.TabIndex = 7
        Me.but_exit.Text = "Exit"
        Me.but_exit.UseVisualStyleBackColor = False
        '
        'but_quit
        '
        Me.but_quit.BackColor = System.Drawing.Color.DimGray
        Me.but_quit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.but_quit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_quit.ForeColor = System.Drawing.Color.Red
        Me.but_quit.Location = New System.Drawing.Point(483, 0)
        Me.but_quit.Name = "but_quit"
        Me.but_quit.Size = New System.Drawing.Size(27, 22)
        Me.but_quit.TabIndex = 8
        Me.but_quit.Text = "X"
        Me.but_quit.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(15, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(21, 17)
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(39, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Quick Danish Letters"
        '
        'but_clear
        '
        Me.but_clear.BackColor = System.Drawing.Color.DimGray
        Me.but_clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.but_clear.ForeColor = System.Drawing.Color.White
        Me.but_clear.Location = New System.Drawing.Point(367, 560)
        Me.but_clear.Name = "but_clear"
        Me.but_clear.Size = New System.Drawing.Size(64, 23)
        Me.but_clear.TabIndex = 11
        Me.but_clear.Text = "Clear"
        Me.but_clear.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(246, 565)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "aa = å, oe = ø, ae = æ"
        '
        'enctype
        '
        Me.enctype.BackColor = System.Drawing.SystemColors.MenuText
        Me.enctype.Cursor = System.Windows.Forms.Cursors.Default
        Me.enctype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.enctype.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.enctype.FormattingEnabled = True
        Me.enctype.Items.AddRange(New Object() {"TXT", "EXTENDED", "ASCII", "UTF8", "HTML", "URL"})
        Me.enctype.Location = New System.Drawing.Point(218, 4)
        Me.enctype.Name = "enctype"
        Me.enctype.Size = New System.Drawing.Size(97, 21)
        Me.enctype.TabIndex = 9
        '
        'encodedo
        '
        Me.encodedo.BackColor = System.Drawing.SystemColors.MenuText
        Me.encodedo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.encodedo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.encodedo.FormattingEnabled = True
        Me.encodedo.Items.AddRange(New Object() {"DECODE", "ENCODE"})
        Me.encodedo.Location = New System.Drawing.Point(349, 4)
        Me.encodedo.Name = "encodedo"
        Me.encodedo.Size = New System.Drawing.Size(94, 21)
        Me.encodedo.TabIndex = 10
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(510, 595)
        Me.Controls.Add(Me.encodedo)
        Me.Controls.Add(Me.enctype)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.but_clear)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.but_quit)
        Me.Controls.Add(Me.but_paste)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.but_exit)
        Me.Controls.Add(Me.but_copy)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Quick Danish Letters"
        Me.TopMost = True
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.About.ResumeLayout(False)
        Me.About.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents but_copy As System.Windows.Forms.Button
    Friend WithEvents but_paste As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents but_exit As System.Windows.Forms.Button
    Friend WithEvents About As System.Windows.Forms.TabPage
    Friend WithEvents abouttext As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents whatsnewbox As System.Windows.Forms.TextBox
    Friend WithEvents but_quit As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents but_clear As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents enctype As System.Windows.Forms.ComboBox
    Public WithEvents encodedo As System.Windows.Forms.ComboBox


End Class
