<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chk10 = New System.Windows.Forms.CheckBox()
        Me.chk11 = New System.Windows.Forms.CheckBox()
        Me.chk12 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txttabs = New System.Windows.Forms.TextBox()
        Me.chk7 = New System.Windows.Forms.CheckBox()
        Me.chk6 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtmax = New System.Windows.Forms.TextBox()
        Me.chk3 = New System.Windows.Forms.CheckBox()
        Me.chk1 = New System.Windows.Forms.CheckBox()
        Me.chk2 = New System.Windows.Forms.CheckBox()
        Me.chk5 = New System.Windows.Forms.CheckBox()
        Me.btnfavs = New System.Windows.Forms.Button()
        Me.btnapply = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.picdonate = New System.Windows.Forms.PictureBox()
        Me.piclogo = New System.Windows.Forms.PictureBox()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picdonate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.piclogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chk10)
        Me.GroupBox2.Controls.Add(Me.chk11)
        Me.GroupBox2.Controls.Add(Me.chk12)
        Me.GroupBox2.Location = New System.Drawing.Point(475, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(281, 51)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Right-Click Menus"
        '
        'chk10
        '
        Me.chk10.AutoSize = True
        Me.chk10.Location = New System.Drawing.Point(6, 23)
        Me.chk10.Name = "chk10"
        Me.chk10.Size = New System.Drawing.Size(98, 17)
        Me.chk10.TabIndex = 1
        Me.chk10.Text = "Show Menubar"
        Me.chk10.UseVisualStyleBackColor = True
        '
        'chk11
        '
        Me.chk11.AutoSize = True
        Me.chk11.Location = New System.Drawing.Point(120, 23)
        Me.chk11.Name = "chk11"
        Me.chk11.Size = New System.Drawing.Size(72, 17)
        Me.chk11.TabIndex = 5
        Me.chk11.Text = "CopyNGo"
        Me.chk11.UseVisualStyleBackColor = True
        '
        'chk12
        '
        Me.chk12.AutoSize = True
        Me.chk12.Location = New System.Drawing.Point(206, 23)
        Me.chk12.Name = "chk12"
        Me.chk12.Size = New System.Drawing.Size(75, 17)
        Me.chk12.TabIndex = 6
        Me.chk12.Text = "PasteNGo"
        Me.chk12.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(170, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(142, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Max rows on New Tab Page"
        '
        'txttabs
        '
        Me.txttabs.Location = New System.Drawing.Point(319, 58)
        Me.txttabs.Name = "txttabs"
        Me.txttabs.Size = New System.Drawing.Size(33, 20)
        Me.txttabs.TabIndex = 9
        Me.txttabs.Text = "2"
        '
        'chk7
        '
        Me.chk7.AutoSize = True
        Me.chk7.Location = New System.Drawing.Point(222, 12)
        Me.chk7.Name = "chk7"
        Me.chk7.Size = New System.Drawing.Size(130, 17)
        Me.chk7.TabIndex = 8
        Me.chk7.Text = "Small Icons on toolbar"
        Me.chk7.UseVisualStyleBackColor = True
        '
        'chk6
        '
        Me.chk6.AutoSize = True
        Me.chk6.Location = New System.Drawing.Point(12, 81)
        Me.chk6.Name = "chk6"
        Me.chk6.Size = New System.Drawing.Size(77, 17)
        Me.chk6.TabIndex = 7
        Me.chk6.Text = "3D Border "
        Me.chk6.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(170, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Max Downloads"
        '
        'txtmax
        '
        Me.txtmax.Location = New System.Drawing.Point(319, 28)
        Me.txtmax.Name = "txtmax"
        Me.txtmax.Size = New System.Drawing.Size(33, 20)
        Me.txtmax.TabIndex = 5
        Me.txtmax.Text = "2"
        '
        'chk3
        '
        Me.chk3.AutoSize = True
        Me.chk3.Location = New System.Drawing.Point(12, 58)
        Me.chk3.Name = "chk3"
        Me.chk3.Size = New System.Drawing.Size(107, 17)
        Me.chk3.TabIndex = 2
        Me.chk3.Text = "InPrivate Filtering"
        Me.chk3.UseVisualStyleBackColor = True
        '
        'chk1
        '
        Me.chk1.AutoSize = True
        Me.chk1.Location = New System.Drawing.Point(12, 12)
        Me.chk1.Name = "chk1"
        Me.chk1.Size = New System.Drawing.Size(137, 17)
        Me.chk1.TabIndex = 0
        Me.chk1.Text = "Menubar Always Visible"
        Me.chk1.UseVisualStyleBackColor = True
        '
        'chk2
        '
        Me.chk2.AutoSize = True
        Me.chk2.Location = New System.Drawing.Point(12, 35)
        Me.chk2.Name = "chk2"
        Me.chk2.Size = New System.Drawing.Size(105, 17)
        Me.chk2.TabIndex = 3
        Me.chk2.Text = "Menubar on Top"
        Me.chk2.UseVisualStyleBackColor = True
        '
        'chk5
        '
        Me.chk5.AutoSize = True
        Me.chk5.Location = New System.Drawing.Point(12, 104)
        Me.chk5.Name = "chk5"
        Me.chk5.Size = New System.Drawing.Size(123, 17)
        Me.chk5.TabIndex = 1
        Me.chk5.Text = "Start IE in Fullscreen"
        Me.chk5.UseVisualStyleBackColor = True
        '
        'btnfavs
        '
        Me.btnfavs.Location = New System.Drawing.Point(165, 84)
        Me.btnfavs.Name = "btnfavs"
        Me.btnfavs.Size = New System.Drawing.Size(187, 37)
        Me.btnfavs.TabIndex = 13
        Me.btnfavs.Text = "Create Custom Favorites Homepage"
        Me.btnfavs.UseVisualStyleBackColor = True
        '
        'btnapply
        '
        Me.btnapply.Location = New System.Drawing.Point(165, 155)
        Me.btnapply.Name = "btnapply"
        Me.btnapply.Size = New System.Drawing.Size(83, 49)
        Me.btnapply.TabIndex = 14
        Me.btnapply.Text = "Apply"
        Me.btnapply.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(269, 155)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(83, 49)
        Me.btnclose.TabIndex = 15
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'picdonate
        '
        Me.picdonate.BackgroundImage = My.Resources.Resources.Donate
        Me.picdonate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picdonate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picdonate.Location = New System.Drawing.Point(12, 136)
        Me.picdonate.Name = "picdonate"
        Me.picdonate.Size = New System.Drawing.Size(94, 68)
        Me.picdonate.TabIndex = 17
        Me.picdonate.TabStop = False
        '
        'piclogo
        '
        Me.piclogo.BackgroundImage = CType(resources.GetObject("piclogo.BackgroundImage"), System.Drawing.Image)
        Me.piclogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.piclogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.piclogo.Location = New System.Drawing.Point(0, 216)
        Me.piclogo.Name = "piclogo"
        Me.piclogo.Size = New System.Drawing.Size(367, 99)
        Me.piclogo.TabIndex = 16
        Me.piclogo.TabStop = False
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(366, 314)
        Me.Controls.Add(Me.chk5)
        Me.Controls.Add(Me.piclogo)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnapply)
        Me.Controls.Add(Me.txttabs)
        Me.Controls.Add(Me.btnfavs)
        Me.Controls.Add(Me.chk7)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.chk6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chk1)
        Me.Controls.Add(Me.txtmax)
        Me.Controls.Add(Me.chk3)
        Me.Controls.Add(Me.chk2)
        Me.Controls.Add(Me.picdonate)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "main"
        Me.Text = "IE9 Tweaker v1.0"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.picdonate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.piclogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chk10 As System.Windows.Forms.CheckBox
    Friend WithEvents chk11 As System.Windows.Forms.CheckBox
    Friend WithEvents chk12 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txttabs As System.Windows.Forms.TextBox
    Friend WithEvents chk7 As System.Windows.Forms.CheckBox
    Friend WithEvents chk6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtmax As System.Windows.Forms.TextBox
    Friend WithEvents chk3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk5 As System.Windows.Forms.CheckBox
    Friend WithEvents btnfavs As System.Windows.Forms.Button
    Friend WithEvents btnapply As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents piclogo As System.Windows.Forms.PictureBox
    Friend WithEvents picdonate As System.Windows.Forms.PictureBox
End Class
