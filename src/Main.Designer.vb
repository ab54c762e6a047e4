<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
    Friend WithEvents salvat As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Step1 = New System.Windows.Forms.GroupBox
        Me.btBlue = New System.Windows.Forms.RadioButton
        Me.btGreen = New System.Windows.Forms.RadioButton
        Me.wait_s5 = New System.Windows.Forms.Label
        Me.wait_s1 = New System.Windows.Forms.Label
        Me.wait_s4 = New System.Windows.Forms.Label
        Me.s2 = New System.Windows.Forms.PictureBox
        Me.but_s1 = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.s1 = New System.Windows.Forms.PictureBox
        Me.RefreshUSB1 = New System.Windows.Forms.Button
        Me.s1_ok = New System.Windows.Forms.PictureBox
        Me.s2_ok = New System.Windows.Forms.PictureBox
        Me.but_s4 = New System.Windows.Forms.Button
        Me.DriveList1 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.link_quavovia = New System.Windows.Forms.LinkLabel
        Me.link_TechKnow = New System.Windows.Forms.LinkLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.OnStart = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.WebBrowser = New System.Windows.Forms.WebBrowser
        Me.Reclama = New System.Windows.Forms.Timer(Me.components)
        Me.contor = New System.Windows.Forms.Label
        Me.Step1.SuspendLayout()
        CType(Me.s2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.s1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.s1_ok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.s2_ok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Please select the SD Card :"
        '
        'Step1
        '
        Me.Step1.Controls.Add(Me.btBlue)
        Me.Step1.Controls.Add(Me.btGreen)
        Me.Step1.Controls.Add(Me.wait_s5)
        Me.Step1.Controls.Add(Me.wait_s1)
        Me.Step1.Controls.Add(Me.wait_s4)
        Me.Step1.Controls.Add(Me.s2)
        Me.Step1.Controls.Add(Me.but_s1)
        Me.Step1.Controls.Add(Me.Label12)
        Me.Step1.Controls.Add(Me.s1)
        Me.Step1.Controls.Add(Me.RefreshUSB1)
        Me.Step1.Controls.Add(Me.s1_ok)
        Me.Step1.Controls.Add(Me.s2_ok)
        Me.Step1.Controls.Add(Me.but_s4)
        Me.Step1.Controls.Add(Me.DriveList1)
        Me.Step1.Controls.Add(Me.Label4)
        Me.Step1.Controls.Add(Me.Label1)
        Me.Step1.Location = New System.Drawing.Point(5, 92)
        Me.Step1.Name = "Step1"
        Me.Step1.Size = New System.Drawing.Size(366, 150)
        Me.Step1.TabIndex = 6
        Me.Step1.TabStop = False
        Me.Step1.Text = "Step 1. Prepares SD Card"
        '
        'btBlue
        '
        Me.btBlue.AutoSize = True
        Me.btBlue.Enabled = False
        Me.btBlue.Location = New System.Drawing.Point(223, 69)
        Me.btBlue.Name = "btBlue"
        Me.btBlue.Size = New System.Drawing.Size(46, 17)
        Me.btBlue.TabIndex = 27
        Me.btBlue.Text = "Blue"
        Me.btBlue.UseVisualStyleBackColor = True
        '
        'btGreen
        '
        Me.btGreen.AutoSize = True
        Me.btGreen.Checked = True
        Me.btGreen.Enabled = False
        Me.btGreen.Location = New System.Drawing.Point(163, 69)
        Me.btGreen.Name = "btGreen"
        Me.btGreen.Size = New System.Drawing.Size(54, 17)
        Me.btGreen.TabIndex = 26
        Me.btGreen.TabStop = True
        Me.btGreen.Text = "Green"
        Me.btGreen.UseVisualStyleBackColor = True
        '
        'wait_s5
        '
        Me.wait_s5.AutoSize = True
        Me.wait_s5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wait_s5.ForeColor = System.Drawing.Color.DarkMagenta
        Me.wait_s5.Location = New System.Drawing.Point(116, 122)
        Me.wait_s5.Name = "wait_s5"
        Me.wait_s5.Size = New System.Drawing.Size(133, 17)
        Me.wait_s5.TabIndex = 14
        Me.wait_s5.Text = "ENJOY UBEROID"
        Me.wait_s5.Visible = False
        '
        'wait_s1
        '
        Me.wait_s1.AutoSize = True
        Me.wait_s1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wait_s1.ForeColor = System.Drawing.Color.Red
        Me.wait_s1.Location = New System.Drawing.Point(129, 50)
        Me.wait_s1.Name = "wait_s1"
        Me.wait_s1.Size = New System.Drawing.Size(88, 13)
        Me.wait_s1.TabIndex = 12
        Me.wait_s1.Text = "Please wait ..."
        Me.wait_s1.Visible = False
        '
        'wait_s4
        '
        Me.wait_s4.AutoSize = True
        Me.wait_s4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wait_s4.ForeColor = System.Drawing.Color.Blue
        Me.wait_s4.Location = New System.Drawing.Point(34, 123)
        Me.wait_s4.Name = "wait_s4"
        Me.wait_s4.Size = New System.Drawing.Size(56, 13)
        Me.wait_s4.TabIndex = 13
        Me.wait_s4.Text = "Copy file : "
        Me.wait_s4.Visible = False
        '
        's2
        '
        Me.s2.Image = CType(resources.GetObject("s2.Image"), System.Drawing.Image)
        Me.s2.Location = New System.Drawing.Point(7, 64)
        Me.s2.Name = "s2"
        Me.s2.Size = New System.Drawing.Size(24, 24)
        Me.s2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.s2.TabIndex = 10
        Me.s2.TabStop = False
        Me.s2.Visible = False
        '
        'but_s1
        '
        Me.but_s1.Enabled = False
        Me.but_s1.Location = New System.Drawing.Point(256, 19)
        Me.but_s1.Name = "but_s1"
        Me.but_s1.Size = New System.Drawing.Size(105, 27)
        Me.but_s1.TabIndex = 8
        Me.but_s1.Text = "Apply Selection"
        Me.but_s1.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(34, 71)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(105, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Color of power LED :"
        '
        's1
        '
        Me.s1.Image = CType(resources.GetObject("s1.Image"), System.Drawing.Image)
        Me.s1.Location = New System.Drawing.Point(7, 21)
        Me.s1.Name = "s1"
        Me.s1.Size = New System.Drawing.Size(24, 24)
        Me.s1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.s1.TabIndex = 8
        Me.s1.TabStop = False
        Me.s1.Visible = False
        '
        'RefreshUSB1
        '
        Me.RefreshUSB1.Image = CType(resources.GetObject("RefreshUSB1.Image"), System.Drawing.Image)
        Me.RefreshUSB1.Location = New System.Drawing.Point(223, 19)
        Me.RefreshUSB1.Name = "RefreshUSB1"
        Me.RefreshUSB1.Size = New System.Drawing.Size(27, 27)
        Me.RefreshUSB1.TabIndex = 7
        Me.RefreshUSB1.UseVisualStyleBackColor = True
        '
        's1_ok
        '
        Me.s1_ok.Image = CType(resources.GetObject("s1_ok.Image"), System.Drawing.Image)
        Me.s1_ok.Location = New System.Drawing.Point(7, 21)
        Me.s1_ok.Name = "s1_ok"
        Me.s1_ok.Size = New System.Drawing.Size(24, 24)
        Me.s1_ok.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.s1_ok.TabIndex = 9
        Me.s1_ok.TabStop = False
        Me.s1_ok.Visible = False
        '
        's2_ok
        '
        Me.s2_ok.Image = CType(resources.GetObject("s2_ok.Image"), System.Drawing.Image)
        Me.s2_ok.Location = New System.Drawing.Point(7, 64)
        Me.s2_ok.Name = "s2_ok"
        Me.s2_ok.Size = New System.Drawing.Size(24, 24)
        Me.s2_ok.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.s2_ok.TabIndex = 11
        Me.s2_ok.TabStop = False
        Me.s2_ok.Visible = False
        '
        'but_s4
        '
        Me.but_s4.Enabled = False
        Me.but_s4.Location = New System.Drawing.Point(256, 90)
        Me.but_s4.Name = "but_s4"
        Me.but_s4.Size = New System.Drawing.Size(105, 27)
        Me.but_s4.TabIndex = 10
        Me.but_s4.Text = "Transfer"
        Me.but_s4.UseVisualStyleBackColor = True
        '
        'DriveList1
        '
        Me.DriveList1.FormattingEnabled = True
        Me.DriveList1.Location = New System.Drawing.Point(172, 22)
        Me.DriveList1.Name = "DriveList1"
        Me.DriveList1.Size = New System.Drawing.Size(45, 21)
        Me.DriveList1.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(153, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Transfer Uberoid to SD Card ..."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 247)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(147, 47)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'link_quavovia
        '
        Me.link_quavovia.AutoSize = True
        Me.link_quavovia.Location = New System.Drawing.Point(159, 281)
        Me.link_quavovia.Name = "link_quavovia"
        Me.link_quavovia.Size = New System.Drawing.Size(95, 13)
        Me.link_quavovia.TabIndex = 15
        Me.link_quavovia.TabStop = True
        Me.link_quavovia.Text = "Quavovia Donations"
        '
        'link_TechKnow
        '
        Me.link_TechKnow.AutoSize = True
        Me.link_TechKnow.Location = New System.Drawing.Point(263, 281)
        Me.link_TechKnow.Name = "link_TechKnow"
        Me.link_TechKnow.Size = New System.Drawing.Size(105, 13)
        Me.link_TechKnow.TabIndex = 16
        Me.link_TechKnow.TabStop = True
        Me.link_TechKnow.Text = "TechKnow (Uberoid)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(161, 247)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(210, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Donations are Greatly Appreciated !"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(229, 264)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Thank You !"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(9, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(353, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "This application was created to use for educational purposes"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(11, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(348, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "with VB 2008 Express. You can use this application  without"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(67, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(237, 13)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "any restriction and without any warranty!"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(41, 63)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(288, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Be carefull, use this application at your own risk !"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(177, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(106, 26)
        Me.Button1.TabIndex = 23
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'OnStart
        '
        Me.OnStart.Interval = 2000
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(7, 9)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(147, 47)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 24
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(9, 63)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(147, 13)
        Me.LinkLabel1.TabIndex = 25
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Join on WAZZUB community "
        Me.LinkLabel1.Visible = False
        '
        'WebBrowser
        '
        Me.WebBrowser.Location = New System.Drawing.Point(8, 302)
        Me.WebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser.Name = "WebBrowser"
        Me.WebBrowser.ScrollBarsEnabled = False
        Me.WebBrowser.Size = New System.Drawing.Size(360, 100)
        Me.WebBrowser.TabIndex = 26
        Me.WebBrowser.Url = New System.Uri("http://ads.example/reclame_remote/get_reclama.php", System.UriKind.Absolute)
        '
        'Reclama
        '
        Me.Reclama.Interval = 20000
        '
        'contor
        '
        Me.contor.AutoSize = True
        Me.contor.Location = New System.Drawing.Point(354, 76)
        Me.contor.Name = "contor"
        Me.contor.Size = New System.Drawing.Size(13, 13)
        Me.contor.TabIndex = 27
        Me.contor.Text = "0"
        Me.contor.Visible = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(376, 410)
        Me.Controls.Add(Me.contor)
        Me.Controls.Add(Me.WebBrowser)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.link_TechKnow)
        Me.Controls.Add(Me.link_quavovia)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Step1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.Text = "Uberoid Tool WM8650 v1.02 by quavovia"
        Me.Step1.ResumeLayout(False)
        Me.Step1.PerformLayout()
        CType(Me.s2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.s1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.s1_ok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.s2_ok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Step1 As System.Windows.Forms.GroupBox
    Friend WithEvents RefreshUSB1 As System.Windows.Forms.Button
    Friend WithEvents DriveList1 As System.Windows.Forms.ComboBox
    Friend WithEvents but_s1 As System.Windows.Forms.Button
    Friend WithEvents s1 As System.Windows.Forms.PictureBox
    Friend WithEvents s1_ok As System.Windows.Forms.PictureBox
    Friend WithEvents wait_s1 As System.Windows.Forms.Label
    Friend WithEvents but_s4 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents wait_s4 As System.Windows.Forms.Label
    Friend WithEvents wait_s5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents link_quavovia As System.Windows.Forms.LinkLabel
    Friend WithEvents link_TechKnow As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btBlue As System.Windows.Forms.RadioButton
    Friend WithEvents btGreen As System.Windows.Forms.RadioButton
    Friend WithEvents s2 As System.Windows.Forms.PictureBox
    Friend WithEvents s2_ok As System.Windows.Forms.PictureBox
    Friend WithEvents OnStart As System.Windows.Forms.Timer
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents WebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents Reclama As System.Windows.Forms.Timer
    Friend WithEvents contor As System.Windows.Forms.Label
End Class
