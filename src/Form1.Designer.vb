Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents DeleteItem As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents RadioCopy As System.Windows.Forms.RadioButton
    Friend WithEvents RadioRen As System.Windows.Forms.RadioButton
    Friend WithEvents RadioDel As System.Windows.Forms.RadioButton
    Friend WithEvents RadioCall As System.Windows.Forms.RadioButton
    Friend WithEvents RadioStart As System.Windows.Forms.RadioButton
    Friend WithEvents RadioQuotes As System.Windows.Forms.RadioButton
    Friend WithEvents RadioRaw As System.Windows.Forms.RadioButton
    Friend WithEvents RadioNote As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents RadioRd As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.DeleteItem = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.RadioCopy = New System.Windows.Forms.RadioButton
        Me.RadioRen = New System.Windows.Forms.RadioButton
        Me.RadioDel = New System.Windows.Forms.RadioButton
        Me.RadioCall = New System.Windows.Forms.RadioButton
        Me.RadioStart = New System.Windows.Forms.RadioButton
        Me.RadioQuotes = New System.Windows.Forms.RadioButton
        Me.RadioRaw = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.RadioNote = New System.Windows.Forms.RadioButton
        Me.Button1 = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.Button3 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.RadioRd = New System.Windows.Forms.RadioButton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.AllowDrop = True
        Me.ListBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListBox1.Location = New System.Drawing.Point(16, 144)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(816, 173)
        Me.ListBox1.TabIndex = 0
        '
        'DeleteItem
        '
        Me.DeleteItem.Location = New System.Drawing.Point(16, 88)
        Me.DeleteItem.Name = "DeleteItem"
        Me.DeleteItem.Size = New System.Drawing.Size(104, 24)
        Me.DeleteItem.TabIndex = 3
        Me.DeleteItem.Text = "Clear List"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(376, 64)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(0, 328)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(848, 32)
        Me.Panel1.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(226, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(429, 24)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Select the operation you want to carry out on the file(s) / folder(s):"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(328, 408)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(192, 23)
        Me.Button9.TabIndex = 14
        Me.Button9.Text = "Generate My Code!"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Font = New System.Drawing.Font("Monotype Corsiva", 21.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(402, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(360, 40)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Drag 'N' Code Batch Generator"
        '
        'RadioCopy
        '
        Me.RadioCopy.Checked = True
        Me.RadioCopy.Location = New System.Drawing.Point(32, 368)
        Me.RadioCopy.Name = "RadioCopy"
        Me.RadioCopy.Size = New System.Drawing.Size(56, 24)
        Me.RadioCopy.TabIndex = 1
        Me.RadioCopy.TabStop = True
        Me.RadioCopy.Text = "Copy"
        '
        'RadioRen
        '
        Me.RadioRen.Location = New System.Drawing.Point(112, 368)
        Me.RadioRen.Name = "RadioRen"
        Me.RadioRen.Size = New System.Drawing.Size(72, 24)
        Me.RadioRen.TabIndex = 16
        Me.RadioRen.Text = "Rename"
        '
        'RadioDel
        '
        Me.RadioDel.Location = New System.Drawing.Point(200, 368)
        Me.RadioDel.Name = "RadioDel"
        Me.RadioDel.Size = New System.Drawing.Size(56, 24)
        Me.RadioDel.TabIndex = 17
        Me.RadioDel.Text = "Delete"
        '
        'RadioCall
        '
        Me.RadioCall.Location = New System.Drawing.Point(336, 368)
        Me.RadioCall.Name = "RadioCall"
        Me.RadioCall.Size = New System.Drawing.Size(48, 24)
        Me.RadioCall.TabIndex = 18
        Me.RadioCall.Text = "Call"
        '
        'RadioStart
        '
        Me.RadioStart.Location = New System.Drawing.Point(400, 368)
        Me.RadioStart.Name = "RadioStart"
        Me.RadioStart.Size = New System.Drawing.Size(48, 24)
        Me.RadioStart.TabIndex = 19
        Me.RadioStart.Text = "Start"
        '
        'RadioQuotes
        '
        Me.RadioQuotes.Location = New System.Drawing.Point(544, 368)
        Me.RadioQuotes.Name = "RadioQuotes"
        Me.RadioQuotes.Size = New System.Drawing.Size(152, 24)
        Me.RadioQuotes.TabIndex = 20
        Me.RadioQuotes.Text = "Filename In Quotes Only"
        '
        'RadioRaw
        '
        Me.RadioRaw.Location = New System.Drawing.Point(712, 368)
        Me.RadioRaw.Name = "RadioRaw"
        Me.RadioRaw.Size = New System.Drawing.Size(96, 24)
        Me.RadioRaw.TabIndex = 21
        Me.RadioRaw.Text = "Raw Filename"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 632)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(248, 32)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "This code is editable. You can also select and press CTRL+C to copy text to the c" & _
            "lipboard!"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.SystemColors.Control
        Me.Button8.Location = New System.Drawing.Point(752, 632)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 24)
        Me.Button8.TabIndex = 23
        Me.Button8.Text = "Quit"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'RadioNote
        '
        Me.RadioNote.Location = New System.Drawing.Point(464, 368)
        Me.RadioNote.Name = "RadioNote"
        Me.RadioNote.Size = New System.Drawing.Size(72, 24)
        Me.RadioNote.TabIndex = 24
        Me.RadioNote.Text = "Notepad"
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(280, 632)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 24)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "Save As Batch File"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(16, 440)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(816, 176)
        Me.TextBox1.TabIndex = 26
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(592, 632)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(144, 24)
        Me.Button2.TabIndex = 27
        Me.Button2.Text = "Run Batch File (Caution)!"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3})
        Me.MenuItem2.Text = "Help"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "About"
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Location = New System.Drawing.Point(408, 632)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(168, 24)
        Me.Button3.TabIndex = 28
        Me.Button3.Text = "Edit Batch File (With Notepad)"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(712, 408)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(72, 24)
        Me.CheckBox1.TabIndex = 29
        Me.CheckBox1.Text = "Pro Code"
        '
        'RadioRd
        '
        Me.RadioRd.Location = New System.Drawing.Point(280, 368)
        Me.RadioRd.Name = "RadioRd"
        Me.RadioRd.Size = New System.Drawing.Size(40, 24)
        Me.RadioRd.TabIndex = 30
        Me.RadioRd.Text = "Rd"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(762, 79)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(70, 59)
        Me.PictureBox1.TabIndex = 31
        Me.PictureBox1.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(848, 670)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.RadioRd)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.RadioNote)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.RadioRaw)
        Me.Controls.Add(Me.RadioQuotes)
        Me.Controls.Add(Me.RadioStart)
        Me.Controls.Add(Me.RadioCall)
        Me.Controls.Add(Me.RadioDel)
        Me.Controls.Add(Me.RadioRen)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DeleteItem)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.RadioCopy)
        Me.Controls.Add(Me.Label4)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "Drag 'N' Code v1.4"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
