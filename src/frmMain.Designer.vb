<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.t2 = New System.Windows.Forms.TextBox()
        Me.ls1 = New System.Windows.Forms.ListBox()
        Me.cbStart = New System.Windows.Forms.Button()
        Me.pb1 = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbKPrevodu = New System.Windows.Forms.Label()
        Me.lbPrevedeno = New System.Windows.Forms.Label()
        Me.cbKonec = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbInfo = New System.Windows.Forms.Label()
        Me.lbNeprevedeno = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lsFail = New System.Windows.Forms.ListBox()
        Me.lbRoll = New System.Windows.Forms.Label()
        Me.tmrRoll = New System.Windows.Forms.Timer(Me.components)
        Me.lbtrInfo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(441, 150)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(268, 20)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(441, 198)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(268, 48)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        't2
        '
        Me.t2.Location = New System.Drawing.Point(441, 30)
        Me.t2.Multiline = True
        Me.t2.Name = "t2"
        Me.t2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.t2.Size = New System.Drawing.Size(268, 115)
        Me.t2.TabIndex = 2
        Me.t2.Visible = False
        '
        'ls1
        '
        Me.ls1.FormattingEnabled = True
        Me.ls1.Location = New System.Drawing.Point(715, 30)
        Me.ls1.Name = "ls1"
        Me.ls1.Size = New System.Drawing.Size(204, 186)
        Me.ls1.TabIndex = 3
        Me.ls1.Visible = False
        '
        'cbStart
        '
        Me.cbStart.Location = New System.Drawing.Point(10, 91)
        Me.cbStart.Name = "cbStart"
        Me.cbStart.Size = New System.Drawing.Size(164, 22)
        Me.cbStart.TabIndex = 4
        Me.cbStart.Text = "Start"
        Me.cbStart.UseVisualStyleBackColor = True
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(10, 91)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(164, 22)
        Me.pb1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb1.TabIndex = 5
        Me.pb1.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(97, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "k převodu:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(97, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "převedeno:"
        '
        'lbKPrevodu
        '
        Me.lbKPrevodu.AutoSize = True
        Me.lbKPrevodu.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbKPrevodu.Location = New System.Drawing.Point(184, 13)
        Me.lbKPrevodu.Name = "lbKPrevodu"
        Me.lbKPrevodu.Size = New System.Drawing.Size(15, 16)
        Me.lbKPrevodu.TabIndex = 8
        Me.lbKPrevodu.Text = "0"
        Me.lbKPrevodu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbPrevedeno
        '
        Me.lbPrevedeno.AutoSize = True
        Me.lbPrevedeno.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbPrevedeno.Location = New System.Drawing.Point(184, 37)
        Me.lbPrevedeno.Name = "lbPrevedeno"
        Me.lbPrevedeno.Size = New System.Drawing.Size(15, 16)
        Me.lbPrevedeno.TabIndex = 9
        Me.lbPrevedeno.Text = "0"
        Me.lbPrevedeno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbKonec
        '
        Me.cbKonec.Location = New System.Drawing.Point(12, 91)
        Me.cbKonec.Name = "cbKonec"
        Me.cbKonec.Size = New System.Drawing.Size(164, 22)
        Me.cbKonec.TabIndex = 10
        Me.cbKonec.Text = "Konec"
        Me.cbKonec.UseVisualStyleBackColor = True
        Me.cbKonec.Visible = False
        '
        'lbInfo
        '
        Me.lbInfo.AllowDrop = True
        Me.lbInfo.BackColor = System.Drawing.Color.White
        Me.lbInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbInfo.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbInfo.ForeColor = System.Drawing.Color.Black
        Me.lbInfo.Image = CType(resources.GetObject("lbInfo.Image"), System.Drawing.Image)
        Me.lbInfo.Location = New System.Drawing.Point(10, 13)
        Me.lbInfo.Name = "lbInfo"
        Me.lbInfo.Size = New System.Drawing.Size(70, 64)
        Me.lbInfo.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.lbInfo, "Místo pro přetažení adresáře")
        '
        'lbNeprevedeno
        '
        Me.lbNeprevedeno.AutoSize = True
        Me.lbNeprevedeno.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbNeprevedeno.Location = New System.Drawing.Point(184, 61)
        Me.lbNeprevedeno.Name = "lbNeprevedeno"
        Me.lbNeprevedeno.Size = New System.Drawing.Size(15, 16)
        Me.lbNeprevedeno.TabIndex = 12
        Me.lbNeprevedeno.Text = "0"
        Me.lbNeprevedeno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(97, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 16)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "nepřevedeno:"
        '
        'lsFail
        '
        Me.lsFail.AllowDrop = True
        Me.lsFail.FormattingEnabled = True
        Me.lsFail.HorizontalScrollbar = True
        Me.lsFail.Location = New System.Drawing.Point(44, 192)
        Me.lsFail.Name = "lsFail"
        Me.lsFail.Size = New System.Drawing.Size(120, 95)
        Me.lsFail.TabIndex = 13
        '
        'lbRoll
        '
        Me.lbRoll.AutoSize = True
        Me.lbRoll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbRoll.Location = New System.Drawing.Point(184, 120)
        Me.lbRoll.Name = "lbRoll"
        Me.lbRoll.Size = New System.Drawing.Size(1952, 13)
        Me.lbRoll.TabIndex = 16
        Me.lbRoll.Text = resources.GetString("lbRoll.Text")
        '
        'tmrRoll
        '
        '
        'lbtrInfo
        '
        Me.lbtrInfo.AutoSize = True
        Me.lbtrInfo.BackColor = System.Drawing.Color.White
        Me.lbtrInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbtrInfo.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbtrInfo.Location = New System.Drawing.Point(180, 92)
        Me.lbtrInfo.Name = "lbtrInfo"
        Me.lbtrInfo.Size = New System.Drawing.Size(20, 20)
        Me.lbtrInfo.TabIndex = 17
        Me.lbtrInfo.Text = "i"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(-2, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = " "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(201, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = " "
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(211, 119)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbtrInfo)
        Me.Controls.Add(Me.lbRoll)
        Me.Controls.Add(Me.lbInfo)
        Me.Controls.Add(Me.lsFail)
        Me.Controls.Add(Me.lbNeprevedeno)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cbKonec)
        Me.Controls.Add(Me.lbPrevedeno)
        Me.Controls.Add(Me.lbKPrevodu)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbStart)
        Me.Controls.Add(Me.ls1)
        Me.Controls.Add(Me.t2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.pb1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.Text = "IDR Tool"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents t2 As System.Windows.Forms.TextBox
    Friend WithEvents ls1 As System.Windows.Forms.ListBox
    Friend WithEvents cbStart As System.Windows.Forms.Button
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbKPrevodu As System.Windows.Forms.Label
    Friend WithEvents lbPrevedeno As System.Windows.Forms.Label
    Friend WithEvents cbKonec As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lbNeprevedeno As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lsFail As System.Windows.Forms.ListBox
    Friend WithEvents lbInfo As System.Windows.Forms.Label
    Friend WithEvents lbRoll As System.Windows.Forms.Label
    Friend WithEvents tmrRoll As System.Windows.Forms.Timer
    Friend WithEvents lbtrInfo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
