<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfigScreen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConfigScreen))
        Me.Version = New System.Windows.Forms.Label()
        Me.Logo = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PageMap = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Btn_MapSearch = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.RunSchedulteAtStart = New System.Windows.Forms.CheckBox()
        Me.Btn_SearchSchedule = New System.Windows.Forms.Button()
        Me.StartSchedule = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OpenAtStart = New System.Windows.Forms.CheckBox()
        Me.RunAtStart = New System.Windows.Forms.CheckBox()
        Me.ScreenOnAtStart = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Version
        '
        Me.Version.AutoSize = True
        Me.Version.Font = New System.Drawing.Font("Adobe Gothic Std B", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version.ForeColor = System.Drawing.Color.White
        Me.Version.Location = New System.Drawing.Point(403, 87)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(100, 16)
        Me.Version.TabIndex = 83
        Me.Version.Text = "ShowPixel V1.0"
        '
        'Logo
        '
        Me.Logo.BackgroundImage = CType(resources.GetObject("Logo.BackgroundImage"), System.Drawing.Image)
        Me.Logo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Logo.Location = New System.Drawing.Point(30, 13)
        Me.Logo.Name = "Logo"
        Me.Logo.Size = New System.Drawing.Size(802, 72)
        Me.Logo.TabIndex = 82
        Me.Logo.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(10, 111)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 13)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "Playlist map"
        '
        'PageMap
        '
        Me.PageMap.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PageMap.Location = New System.Drawing.Point(74, 108)
        Me.PageMap.Name = "PageMap"
        Me.PageMap.ReadOnly = True
        Me.PageMap.Size = New System.Drawing.Size(340, 20)
        Me.PageMap.TabIndex = 90
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(483, 123)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 13)
        Me.Label8.TabIndex = 92
        Me.Label8.Text = "Registration-name"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(485, 149)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 13)
        Me.Label9.TabIndex = 93
        Me.Label9.Text = "Registration-code"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextBox3.Location = New System.Drawing.Point(583, 120)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(249, 20)
        Me.TextBox3.TabIndex = 95
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextBox4.Location = New System.Drawing.Point(583, 146)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(249, 20)
        Me.TextBox4.TabIndex = 94
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(533, 176)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 13)
        Me.Label10.TabIndex = 96
        Me.Label10.Text = "Valid till"
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextBox5.Location = New System.Drawing.Point(584, 173)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(249, 20)
        Me.TextBox5.TabIndex = 97
        Me.TextBox5.Text = "TRAIL VERSION"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(584, 204)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 23)
        Me.Button1.TabIndex = 98
        Me.Button1.Text = "REGISTER"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Btn_MapSearch
        '
        Me.Btn_MapSearch.Location = New System.Drawing.Point(420, 106)
        Me.Btn_MapSearch.Name = "Btn_MapSearch"
        Me.Btn_MapSearch.Size = New System.Drawing.Size(36, 23)
        Me.Btn_MapSearch.TabIndex = 99
        Me.Btn_MapSearch.Text = "..."
        Me.Btn_MapSearch.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn_Close.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Btn_Close.FlatAppearance.BorderSize = 2
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Location = New System.Drawing.Point(74, 216)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(82, 23)
        Me.Btn_Close.TabIndex = 101
        Me.Btn_Close.Text = "Close"
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'RunSchedulteAtStart
        '
        Me.RunSchedulteAtStart.AutoSize = True
        Me.RunSchedulteAtStart.ForeColor = System.Drawing.Color.White
        Me.RunSchedulteAtStart.Location = New System.Drawing.Point(161, 157)
        Me.RunSchedulteAtStart.Name = "RunSchedulteAtStart"
        Me.RunSchedulteAtStart.Size = New System.Drawing.Size(141, 17)
        Me.RunSchedulteAtStart.TabIndex = 103
        Me.RunSchedulteAtStart.Text = "Run Schedule at startup"
        Me.RunSchedulteAtStart.UseVisualStyleBackColor = True
        '
        'Btn_SearchSchedule
        '
        Me.Btn_SearchSchedule.Location = New System.Drawing.Point(420, 180)
        Me.Btn_SearchSchedule.Name = "Btn_SearchSchedule"
        Me.Btn_SearchSchedule.Size = New System.Drawing.Size(36, 23)
        Me.Btn_SearchSchedule.TabIndex = 105
        Me.Btn_SearchSchedule.Text = "..."
        Me.Btn_SearchSchedule.UseVisualStyleBackColor = True
        '
        'StartSchedule
        '
        Me.StartSchedule.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.StartSchedule.Location = New System.Drawing.Point(74, 182)
        Me.StartSchedule.Name = "StartSchedule"
        Me.StartSchedule.ReadOnly = True
        Me.StartSchedule.Size = New System.Drawing.Size(340, 20)
        Me.StartSchedule.TabIndex = 104
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(10, 185)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 106
        Me.Label2.Text = "Schedule"
        '
        'OpenAtStart
        '
        Me.OpenAtStart.AutoSize = True
        Me.OpenAtStart.ForeColor = System.Drawing.Color.White
        Me.OpenAtStart.Location = New System.Drawing.Point(161, 134)
        Me.OpenAtStart.Name = "OpenAtStart"
        Me.OpenAtStart.Size = New System.Drawing.Size(106, 17)
        Me.OpenAtStart.TabIndex = 108
        Me.OpenAtStart.Text = "Open last Playlist"
        Me.OpenAtStart.UseVisualStyleBackColor = True
        '
        'RunAtStart
        '
        Me.RunAtStart.AutoSize = True
        Me.RunAtStart.ForeColor = System.Drawing.Color.White
        Me.RunAtStart.Location = New System.Drawing.Point(285, 134)
        Me.RunAtStart.Name = "RunAtStart"
        Me.RunAtStart.Size = New System.Drawing.Size(46, 17)
        Me.RunAtStart.TabIndex = 109
        Me.RunAtStart.Text = "Run"
        Me.RunAtStart.UseVisualStyleBackColor = True
        '
        'ScreenOnAtStart
        '
        Me.ScreenOnAtStart.AutoSize = True
        Me.ScreenOnAtStart.ForeColor = System.Drawing.Color.White
        Me.ScreenOnAtStart.Location = New System.Drawing.Point(337, 134)
        Me.ScreenOnAtStart.Name = "ScreenOnAtStart"
        Me.ScreenOnAtStart.Size = New System.Drawing.Size(77, 17)
        Me.ScreenOnAtStart.TabIndex = 110
        Me.ScreenOnAtStart.Text = "Screen On"
        Me.ScreenOnAtStart.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(71, 135)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 111
        Me.Label1.Text = "At startup:"
        '
        'ConfigScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Me.Btn_Close
        Me.ClientSize = New System.Drawing.Size(851, 251)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ScreenOnAtStart)
        Me.Controls.Add(Me.RunAtStart)
        Me.Controls.Add(Me.OpenAtStart)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Btn_SearchSchedule)
        Me.Controls.Add(Me.StartSchedule)
        Me.Controls.Add(Me.RunSchedulteAtStart)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Btn_MapSearch)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.PageMap)
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.Logo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConfigScreen"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ConfigScreen"
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents Logo As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PageMap As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Btn_MapSearch As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents RunSchedulteAtStart As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_SearchSchedule As System.Windows.Forms.Button
    Friend WithEvents StartSchedule As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OpenAtStart As System.Windows.Forms.CheckBox
    Friend WithEvents RunAtStart As System.Windows.Forms.CheckBox
    Friend WithEvents ScreenOnAtStart As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
