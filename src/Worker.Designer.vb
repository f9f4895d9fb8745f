<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Worker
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Worker))
        Me.submenu1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.submenu1_exe = New System.Windows.Forms.TextBox()
        Me.submenu2_exe = New System.Windows.Forms.TextBox()
        Me.submenu2 = New System.Windows.Forms.TextBox()
        Me.submenu3_exe = New System.Windows.Forms.TextBox()
        Me.submenu3 = New System.Windows.Forms.TextBox()
        Me.submenu4_exe = New System.Windows.Forms.TextBox()
        Me.submenu4 = New System.Windows.Forms.TextBox()
        Me.submenu5_exe = New System.Windows.Forms.TextBox()
        Me.submenu5 = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.direct_exe = New System.Windows.Forms.TextBox()
        Me.direct_menuname = New System.Windows.Forms.TextBox()
        Me.cas_menuname = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.box_direct = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.box_cas = New System.Windows.Forms.GroupBox()
        Me.submenu6_exe = New System.Windows.Forms.TextBox()
        Me.submenu6 = New System.Windows.Forms.TextBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.box_direct.SuspendLayout()
        Me.box_cas.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'submenu1
        '
        Me.submenu1.Location = New System.Drawing.Point(17, 102)
        Me.submenu1.Name = "submenu1"
        Me.submenu1.Size = New System.Drawing.Size(191, 20)
        Me.submenu1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 19)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Executable Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 19)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Menu Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(330, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(239, 19)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Select program (click empty field)"
        '
        'submenu1_exe
        '
        Me.submenu1_exe.Location = New System.Drawing.Point(334, 99)
        Me.submenu1_exe.Name = "submenu1_exe"
        Me.submenu1_exe.Size = New System.Drawing.Size(378, 20)
        Me.submenu1_exe.TabIndex = 2
        '
        'submenu2_exe
        '
        Me.submenu2_exe.Location = New System.Drawing.Point(334, 128)
        Me.submenu2_exe.Name = "submenu2_exe"
        Me.submenu2_exe.Size = New System.Drawing.Size(378, 20)
        Me.submenu2_exe.TabIndex = 4
        '
        'submenu2
        '
        Me.submenu2.Location = New System.Drawing.Point(17, 131)
        Me.submenu2.Name = "submenu2"
        Me.submenu2.Size = New System.Drawing.Size(191, 20)
        Me.submenu2.TabIndex = 3
        '
        'submenu3_exe
        '
        Me.submenu3_exe.Location = New System.Drawing.Point(334, 157)
        Me.submenu3_exe.Name = "submenu3_exe"
        Me.submenu3_exe.Size = New System.Drawing.Size(378, 20)
        Me.submenu3_exe.TabIndex = 6
        '
        'submenu3
        '
        Me.submenu3.Location = New System.Drawing.Point(17, 160)
        Me.submenu3.Name = "submenu3"
        Me.submenu3.Size = New System.Drawing.Size(191, 20)
        Me.submenu3.TabIndex = 5
        '
        'submenu4_exe
        '
        Me.submenu4_exe.Location = New System.Drawing.Point(334, 186)
        Me.submenu4_exe.Name = "submenu4_exe"
        Me.submenu4_exe.Size = New System.Drawing.Size(378, 20)
        Me.submenu4_exe.TabIndex = 8
        '
        'submenu4
        '
        Me.submenu4.Location = New System.Drawing.Point(17, 189)
        Me.submenu4.Name = "submenu4"
        Me.submenu4.Size = New System.Drawing.Size(191, 20)
        Me.submenu4.TabIndex = 7
        '
        'submenu5_exe
        '
        Me.submenu5_exe.Location = New System.Drawing.Point(334, 218)
        Me.submenu5_exe.Name = "submenu5_exe"
        Me.submenu5_exe.Size = New System.Drawing.Size(378, 20)
        Me.submenu5_exe.TabIndex = 10
        '
        'submenu5
        '
        Me.submenu5.Location = New System.Drawing.Point(17, 218)
        Me.submenu5.Name = "submenu5"
        Me.submenu5.Size = New System.Drawing.Size(191, 20)
        Me.submenu5.TabIndex = 9
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(612, 512)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(141, 23)
        Me.Button7.TabIndex = 2
        Me.Button7.Text = "Generate REG file"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(27, 16)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(402, 138)
        Me.PictureBox2.TabIndex = 26
        Me.PictureBox2.TabStop = False
        '
        'direct_exe
        '
        Me.direct_exe.Location = New System.Drawing.Point(328, 64)
        Me.direct_exe.Name = "direct_exe"
        Me.direct_exe.Size = New System.Drawing.Size(385, 20)
        Me.direct_exe.TabIndex = 28
        '
        'direct_menuname
        '
        Me.direct_menuname.Location = New System.Drawing.Point(17, 64)
        Me.direct_menuname.Name = "direct_menuname"
        Me.direct_menuname.Size = New System.Drawing.Size(191, 20)
        Me.direct_menuname.TabIndex = 27
        '
        'cas_menuname
        '
        Me.cas_menuname.Location = New System.Drawing.Point(334, 29)
        Me.cas_menuname.Name = "cas_menuname"
        Me.cas_menuname.Size = New System.Drawing.Size(148, 20)
        Me.cas_menuname.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 19)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Menu Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(263, 65)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = resources.GetString("Label5.Text")
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(12, 131)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(60, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "Single"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(122, 131)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(84, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "Cascading"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'box_direct
        '
        Me.box_direct.Controls.Add(Me.Label6)
        Me.box_direct.Controls.Add(Me.Label2)
        Me.box_direct.Controls.Add(Me.direct_menuname)
        Me.box_direct.Controls.Add(Me.direct_exe)
        Me.box_direct.Location = New System.Drawing.Point(41, 187)
        Me.box_direct.Name = "box_direct"
        Me.box_direct.Size = New System.Drawing.Size(718, 90)
        Me.box_direct.TabIndex = 35
        Me.box_direct.TabStop = False
        Me.box_direct.Text = "Direct Command"
        Me.box_direct.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(324, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(239, 19)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Select program (click empty field)"
        '
        'box_cas
        '
        Me.box_cas.Controls.Add(Me.submenu6_exe)
        Me.box_cas.Controls.Add(Me.submenu6)
        Me.box_cas.Controls.Add(Me.submenu3)
        Me.box_cas.Controls.Add(Me.Label4)
        Me.box_cas.Controls.Add(Me.submenu3_exe)
        Me.box_cas.Controls.Add(Me.submenu1)
        Me.box_cas.Controls.Add(Me.submenu2_exe)
        Me.box_cas.Controls.Add(Me.Label1)
        Me.box_cas.Controls.Add(Me.cas_menuname)
        Me.box_cas.Controls.Add(Me.submenu4)
        Me.box_cas.Controls.Add(Me.Label3)
        Me.box_cas.Controls.Add(Me.submenu5_exe)
        Me.box_cas.Controls.Add(Me.submenu2)
        Me.box_cas.Controls.Add(Me.submenu4_exe)
        Me.box_cas.Controls.Add(Me.submenu1_exe)
        Me.box_cas.Controls.Add(Me.submenu5)
        Me.box_cas.Location = New System.Drawing.Point(41, 187)
        Me.box_cas.Name = "box_cas"
        Me.box_cas.Size = New System.Drawing.Size(719, 307)
        Me.box_cas.TabIndex = 36
        Me.box_cas.TabStop = False
        Me.box_cas.Text = "Cascading Commands"
        Me.box_cas.Visible = False
        '
        'submenu6_exe
        '
        Me.submenu6_exe.Location = New System.Drawing.Point(335, 247)
        Me.submenu6_exe.Name = "submenu6_exe"
        Me.submenu6_exe.Size = New System.Drawing.Size(378, 20)
        Me.submenu6_exe.TabIndex = 12
        '
        'submenu6
        '
        Me.submenu6.Location = New System.Drawing.Point(17, 247)
        Me.submenu6.Name = "submenu6"
        Me.submenu6.Size = New System.Drawing.Size(191, 20)
        Me.submenu6.TabIndex = 11
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(437, 512)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(141, 23)
        Me.Button9.TabIndex = 3
        Me.Button9.Text = "Clear Entries"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Instructions"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(317, 21)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(437, 160)
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Picture Example"
        '
        'Worker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.box_cas)
        Me.Controls.Add(Me.box_direct)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button7)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Worker"
        Me.Text = "Your Menu 1.0"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.box_direct.ResumeLayout(False)
        Me.box_direct.PerformLayout()
        Me.box_cas.ResumeLayout(False)
        Me.box_cas.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents submenu1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents submenu1_exe As System.Windows.Forms.TextBox
    Friend WithEvents submenu2_exe As System.Windows.Forms.TextBox
    Friend WithEvents submenu2 As System.Windows.Forms.TextBox
    Friend WithEvents submenu3_exe As System.Windows.Forms.TextBox
    Friend WithEvents submenu3 As System.Windows.Forms.TextBox
    Friend WithEvents submenu4_exe As System.Windows.Forms.TextBox
    Friend WithEvents submenu4 As System.Windows.Forms.TextBox
    Friend WithEvents submenu5_exe As System.Windows.Forms.TextBox
    Friend WithEvents submenu5 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents direct_exe As System.Windows.Forms.TextBox
    Friend WithEvents direct_menuname As System.Windows.Forms.TextBox
    Friend WithEvents cas_menuname As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents box_direct As System.Windows.Forms.GroupBox
    Friend WithEvents box_cas As System.Windows.Forms.GroupBox
    Friend WithEvents submenu6_exe As System.Windows.Forms.TextBox
    Friend WithEvents submenu6 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

End Class
