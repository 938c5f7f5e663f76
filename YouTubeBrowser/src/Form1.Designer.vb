<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.AxUserControl1 = New AxProjet1.AxUserControl1
        Me.AxUserControl11 = New AxProjet1.AxUserControl1
        Me.AxUserControl12 = New AxProjet1.AxUserControl1
        Me.AxUserControl13 = New AxProjet1.AxUserControl1
        Me.AxUserControl14 = New AxProjet1.AxUserControl1
        Me.AxUserControl15 = New AxProjet1.AxUserControl1
        Me.AxUserControl16 = New AxProjet1.AxUserControl1
        Me.AxUserControl17 = New AxProjet1.AxUserControl1
        Me.AxUserControl18 = New AxProjet1.AxUserControl1
        Me.AxUserControl19 = New AxProjet1.AxUserControl1
        Me.AxUserControl110 = New AxProjet1.AxUserControl1
        Me.AxUserControl111 = New AxProjet1.AxUserControl1
        Me.AxUserControl112 = New AxProjet1.AxUserControl1
        Me.AxUserControl113 = New AxProjet1.AxUserControl1
        Me.AxUserControl114 = New AxProjet1.AxUserControl1
        Me.AxUserControl115 = New AxProjet1.AxUserControl1
        Me.AxUserControl116 = New AxProjet1.AxUserControl1
        Me.AxUserControl117 = New AxProjet1.AxUserControl1
        Me.AxUserControl118 = New AxProjet1.AxUserControl1
        Me.AxUserControl119 = New AxProjet1.AxUserControl1
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.AxUserControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl110, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl111, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl112, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl113, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl114, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl115, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl116, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl117, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl118, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxUserControl119, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(582, 127)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(62, 21)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Search"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(272, 127)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(304, 22)
        Me.TextBox1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Location = New System.Drawing.Point(742, 642)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 12)
        Me.Label1.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Location = New System.Drawing.Point(661, 643)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 16)
        Me.Label2.TabIndex = 23
        '
        'AxUserControl1
        '
        Me.AxUserControl1.Enabled = True
        Me.AxUserControl1.Location = New System.Drawing.Point(34, 191)
        Me.AxUserControl1.Name = "AxUserControl1"
        Me.AxUserControl1.OcxState = CType(resources.GetObject("AxUserControl1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl1.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl1.TabIndex = 1
        '
        'AxUserControl11
        '
        Me.AxUserControl11.Enabled = True
        Me.AxUserControl11.Location = New System.Drawing.Point(186, 191)
        Me.AxUserControl11.Name = "AxUserControl11"
        Me.AxUserControl11.OcxState = CType(resources.GetObject("AxUserControl11.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl11.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl11.TabIndex = 2
        '
        'AxUserControl12
        '
        Me.AxUserControl12.Enabled = True
        Me.AxUserControl12.Location = New System.Drawing.Point(334, 191)
        Me.AxUserControl12.Name = "AxUserControl12"
        Me.AxUserControl12.OcxState = CType(resources.GetObject("AxUserControl12.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl12.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl12.TabIndex = 3
        '
        'AxUserControl13
        '
        Me.AxUserControl13.Enabled = True
        Me.AxUserControl13.Location = New System.Drawing.Point(486, 191)
        Me.AxUserControl13.Name = "AxUserControl13"
        Me.AxUserControl13.OcxState = CType(resources.GetObject("AxUserControl13.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl13.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl13.TabIndex = 4
        '
        'AxUserControl14
        '
        Me.AxUserControl14.Enabled = True
        Me.AxUserControl14.Location = New System.Drawing.Point(639, 191)
        Me.AxUserControl14.Name = "AxUserControl14"
        Me.AxUserControl14.OcxState = CType(resources.GetObject("AxUserControl14.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl14.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl14.TabIndex = 5
        '
        'AxUserControl15
        '
        Me.AxUserControl15.Enabled = True
        Me.AxUserControl15.Location = New System.Drawing.Point(639, 310)
        Me.AxUserControl15.Name = "AxUserControl15"
        Me.AxUserControl15.OcxState = CType(resources.GetObject("AxUserControl15.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl15.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl15.TabIndex = 10
        '
        'AxUserControl16
        '
        Me.AxUserControl16.Enabled = True
        Me.AxUserControl16.Location = New System.Drawing.Point(486, 310)
        Me.AxUserControl16.Name = "AxUserControl16"
        Me.AxUserControl16.OcxState = CType(resources.GetObject("AxUserControl16.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl16.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl16.TabIndex = 9
        '
        'AxUserControl17
        '
        Me.AxUserControl17.Enabled = True
        Me.AxUserControl17.Location = New System.Drawing.Point(334, 310)
        Me.AxUserControl17.Name = "AxUserControl17"
        Me.AxUserControl17.OcxState = CType(resources.GetObject("AxUserControl17.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl17.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl17.TabIndex = 8
        '
        'AxUserControl18
        '
        Me.AxUserControl18.Enabled = True
        Me.AxUserControl18.Location = New System.Drawing.Point(186, 310)
        Me.AxUserControl18.Name = "AxUserControl18"
        Me.AxUserControl18.OcxState = CType(resources.GetObject("AxUserControl18.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl18.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl18.TabIndex = 7
        '
        'AxUserControl19
        '
        Me.AxUserControl19.Enabled = True
        Me.AxUserControl19.Location = New System.Drawing.Point(34, 310)
        Me.AxUserControl19.Name = "AxUserControl19"
        Me.AxUserControl19.OcxState = CType(resources.GetObject("AxUserControl19.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl19.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl19.TabIndex = 6
        '
        'AxUserControl110
        '
        Me.AxUserControl110.Enabled = True
        Me.AxUserControl110.Location = New System.Drawing.Point(639, 427)
        Me.AxUserControl110.Margin = New System.Windows.Forms.Padding(3, 4, 3, 3)
        Me.AxUserControl110.Name = "AxUserControl110"
        Me.AxUserControl110.OcxState = CType(resources.GetObject("AxUserControl110.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl110.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl110.TabIndex = 15
        '
        'AxUserControl111
        '
        Me.AxUserControl111.Enabled = True
        Me.AxUserControl111.Location = New System.Drawing.Point(486, 427)
        Me.AxUserControl111.Margin = New System.Windows.Forms.Padding(3, 4, 3, 3)
        Me.AxUserControl111.Name = "AxUserControl111"
        Me.AxUserControl111.OcxState = CType(resources.GetObject("AxUserControl111.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl111.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl111.TabIndex = 14
        '
        'AxUserControl112
        '
        Me.AxUserControl112.Enabled = True
        Me.AxUserControl112.Location = New System.Drawing.Point(334, 427)
        Me.AxUserControl112.Margin = New System.Windows.Forms.Padding(3, 4, 3, 3)
        Me.AxUserControl112.Name = "AxUserControl112"
        Me.AxUserControl112.OcxState = CType(resources.GetObject("AxUserControl112.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl112.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl112.TabIndex = 13
        '
        'AxUserControl113
        '
        Me.AxUserControl113.Enabled = True
        Me.AxUserControl113.Location = New System.Drawing.Point(186, 427)
        Me.AxUserControl113.Margin = New System.Windows.Forms.Padding(3, 4, 3, 3)
        Me.AxUserControl113.Name = "AxUserControl113"
        Me.AxUserControl113.OcxState = CType(resources.GetObject("AxUserControl113.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl113.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl113.TabIndex = 12
        '
        'AxUserControl114
        '
        Me.AxUserControl114.Enabled = True
        Me.AxUserControl114.Location = New System.Drawing.Point(34, 427)
        Me.AxUserControl114.Margin = New System.Windows.Forms.Padding(3, 4, 3, 3)
        Me.AxUserControl114.Name = "AxUserControl114"
        Me.AxUserControl114.OcxState = CType(resources.GetObject("AxUserControl114.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl114.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl114.TabIndex = 11
        '
        'AxUserControl115
        '
        Me.AxUserControl115.Enabled = True
        Me.AxUserControl115.Location = New System.Drawing.Point(639, 537)
        Me.AxUserControl115.Name = "AxUserControl115"
        Me.AxUserControl115.OcxState = CType(resources.GetObject("AxUserControl115.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl115.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl115.TabIndex = 20
        '
        'AxUserControl116
        '
        Me.AxUserControl116.Enabled = True
        Me.AxUserControl116.Location = New System.Drawing.Point(486, 537)
        Me.AxUserControl116.Name = "AxUserControl116"
        Me.AxUserControl116.OcxState = CType(resources.GetObject("AxUserControl116.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl116.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl116.TabIndex = 19
        '
        'AxUserControl117
        '
        Me.AxUserControl117.Enabled = True
        Me.AxUserControl117.Location = New System.Drawing.Point(334, 537)
        Me.AxUserControl117.Name = "AxUserControl117"
        Me.AxUserControl117.OcxState = CType(resources.GetObject("AxUserControl117.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl117.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl117.TabIndex = 18
        '
        'AxUserControl118
        '
        Me.AxUserControl118.Enabled = True
        Me.AxUserControl118.Location = New System.Drawing.Point(186, 537)
        Me.AxUserControl118.Name = "AxUserControl118"
        Me.AxUserControl118.OcxState = CType(resources.GetObject("AxUserControl118.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl118.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl118.TabIndex = 17
        '
        'AxUserControl119
        '
        Me.AxUserControl119.Enabled = True
        Me.AxUserControl119.Location = New System.Drawing.Point(34, 537)
        Me.AxUserControl119.Name = "AxUserControl119"
        Me.AxUserControl119.OcxState = CType(resources.GetObject("AxUserControl119.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxUserControl119.Size = New System.Drawing.Size(129, 88)
        Me.AxUserControl119.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(660, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 16)
        Me.Label3.TabIndex = 44
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label4.Location = New System.Drawing.Point(648, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 30)
        Me.Label4.TabIndex = 45
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label5.Location = New System.Drawing.Point(589, 679)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(209, 17)
        Me.Label5.TabIndex = 46
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(800, 695)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.AxUserControl115)
        Me.Controls.Add(Me.AxUserControl116)
        Me.Controls.Add(Me.AxUserControl117)
        Me.Controls.Add(Me.AxUserControl118)
        Me.Controls.Add(Me.AxUserControl119)
        Me.Controls.Add(Me.AxUserControl110)
        Me.Controls.Add(Me.AxUserControl111)
        Me.Controls.Add(Me.AxUserControl112)
        Me.Controls.Add(Me.AxUserControl113)
        Me.Controls.Add(Me.AxUserControl114)
        Me.Controls.Add(Me.AxUserControl15)
        Me.Controls.Add(Me.AxUserControl16)
        Me.Controls.Add(Me.AxUserControl17)
        Me.Controls.Add(Me.AxUserControl18)
        Me.Controls.Add(Me.AxUserControl19)
        Me.Controls.Add(Me.AxUserControl14)
        Me.Controls.Add(Me.AxUserControl13)
        Me.Controls.Add(Me.AxUserControl12)
        Me.Controls.Add(Me.AxUserControl11)
        Me.Controls.Add(Me.AxUserControl1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "YouTube Browser "
        CType(Me.AxUserControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl110, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl111, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl112, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl113, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl114, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl115, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl116, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl117, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl118, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxUserControl119, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AxUserControl1 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl11 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl12 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl13 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl14 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl15 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl16 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl17 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl18 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl19 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl110 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl111 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl112 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl113 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl114 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl115 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl116 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl117 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl118 As AxProjet1.AxUserControl1
    Friend WithEvents AxUserControl119 As AxProjet1.AxUserControl1
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
