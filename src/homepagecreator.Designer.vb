<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class homepagecreator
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(homepagecreator))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblurl = New System.Windows.Forms.Label()
        Me.lblname = New System.Windows.Forms.Label()
        Me.lbltitle = New System.Windows.Forms.Label()
        Me.txttitle = New System.Windows.Forms.TextBox()
        Me.txt12b = New System.Windows.Forms.TextBox()
        Me.txt11b = New System.Windows.Forms.TextBox()
        Me.txt10b = New System.Windows.Forms.TextBox()
        Me.txt9b = New System.Windows.Forms.TextBox()
        Me.txt8b = New System.Windows.Forms.TextBox()
        Me.txt7b = New System.Windows.Forms.TextBox()
        Me.txt6b = New System.Windows.Forms.TextBox()
        Me.txt5b = New System.Windows.Forms.TextBox()
        Me.txt4b = New System.Windows.Forms.TextBox()
        Me.txt3b = New System.Windows.Forms.TextBox()
        Me.txt2b = New System.Windows.Forms.TextBox()
        Me.txt1b = New System.Windows.Forms.TextBox()
        Me.btnclear = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btncreate = New System.Windows.Forms.Button()
        Me.txt12 = New System.Windows.Forms.TextBox()
        Me.txt11 = New System.Windows.Forms.TextBox()
        Me.txt10 = New System.Windows.Forms.TextBox()
        Me.txt9 = New System.Windows.Forms.TextBox()
        Me.txt8 = New System.Windows.Forms.TextBox()
        Me.txt7 = New System.Windows.Forms.TextBox()
        Me.txt6 = New System.Windows.Forms.TextBox()
        Me.txt5 = New System.Windows.Forms.TextBox()
        Me.txt4 = New System.Windows.Forms.TextBox()
        Me.txt3 = New System.Windows.Forms.TextBox()
        Me.txt2 = New System.Windows.Forms.TextBox()
        Me.txt1 = New System.Windows.Forms.TextBox()
        Me.chkchange = New System.Windows.Forms.CheckBox()
        Me.lblhelp = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(262, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(195, 25)
        Me.Label2.TabIndex = 121
        Me.Label2.Text = "Favorites Homepage"
        '
        'lblurl
        '
        Me.lblurl.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblurl.Location = New System.Drawing.Point(176, 50)
        Me.lblurl.Name = "lblurl"
        Me.lblurl.Size = New System.Drawing.Size(281, 39)
        Me.lblurl.TabIndex = 94
        Me.lblurl.Text = "Web Url : Include http://       Remove extra characters from the end of addr" & _
            "ess (example: .com/? You would remove /?)"
        '
        'lblname
        '
        Me.lblname.AutoSize = True
        Me.lblname.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblname.Location = New System.Drawing.Point(50, 76)
        Me.lblname.Name = "lblname"
        Me.lblname.Size = New System.Drawing.Size(78, 13)
        Me.lblname.TabIndex = 93
        Me.lblname.Text = "Display Name"
        '
        'lbltitle
        '
        Me.lbltitle.AutoSize = True
        Me.lbltitle.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltitle.Location = New System.Drawing.Point(89, 9)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(89, 13)
        Me.lbltitle.TabIndex = 92
        Me.lbltitle.Text = "Homepage Title"
        '
        'txttitle
        '
        Me.txttitle.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttitle.Location = New System.Drawing.Point(9, 25)
        Me.txttitle.Name = "txttitle"
        Me.txttitle.Size = New System.Drawing.Size(242, 22)
        Me.txttitle.TabIndex = 91
        Me.txttitle.Text = "Favorite Places"
        '
        'txt12b
        '
        Me.txt12b.Enabled = False
        Me.txt12b.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt12b.Location = New System.Drawing.Point(9, 382)
        Me.txt12b.Name = "txt12b"
        Me.txt12b.Size = New System.Drawing.Size(148, 22)
        Me.txt12b.TabIndex = 90
        '
        'txt11b
        '
        Me.txt11b.Enabled = False
        Me.txt11b.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt11b.Location = New System.Drawing.Point(9, 356)
        Me.txt11b.Name = "txt11b"
        Me.txt11b.Size = New System.Drawing.Size(148, 22)
        Me.txt11b.TabIndex = 89
        '
        'txt10b
        '
        Me.txt10b.Enabled = False
        Me.txt10b.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt10b.Location = New System.Drawing.Point(9, 330)
        Me.txt10b.Name = "txt10b"
        Me.txt10b.Size = New System.Drawing.Size(148, 22)
        Me.txt10b.TabIndex = 88
        '
        'txt9b
        '
        Me.txt9b.Enabled = False
        Me.txt9b.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt9b.Location = New System.Drawing.Point(9, 304)
        Me.txt9b.Name = "txt9b"
        Me.txt9b.Size = New System.Drawing.Size(148, 22)
        Me.txt9b.TabIndex = 87
        '
        'txt8b
        '
        Me.txt8b.Enabled = False
        Me.txt8b.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt8b.Location = New System.Drawing.Point(9, 278)
        Me.txt8b.Name = "txt8b"
        Me.txt8b.Size = New System.Drawing.Size(148, 22)
        Me.txt8b.TabIndex = 86
        '
        'txt7b
        '
        Me.txt7b.Enabled = False
        Me.txt7b.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt7b.Location = New System.Drawing.Point(9, 252)
        Me.txt7b.Name = "txt7b"
        Me.txt7b.Size = New System.Drawing.Size(148, 22)
        Me.txt7b.TabIndex = 85
        '
        'txt6b
        '
        Me.txt6b.Enabled = False
        Me.txt6b.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6b.Location = New System.Drawing.Point(9, 226)
        Me.txt6b.Name = "txt6b"
        Me.txt6b.Size = New System.Drawing.Size(148, 22)
        Me.txt6b.TabIndex = 84
        '
        'txt5b
        '
        Me.txt5b.Enabled = False
        Me.txt5b.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5b.Location = New System.Drawing.Point(9, 200)
        Me.txt5b.Name = "txt5b"
        Me.txt5b.Size = New System.Drawing.Size(148, 22)
        Me.txt5b.TabIndex = 83
        '
        'txt4b
        '
        Me.txt4b.Enabled = False
        Me.txt4b.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4b.Location = New System.Drawing.Point(9, 174)
        Me.txt4b.Name = "txt4b"
        Me.txt4b.Size = New System.Drawing.Size(148, 22)
        Me.txt4b.TabIndex = 82
        '
        'txt3b
        '
        Me.txt3b.Enabled = False
        Me.txt3b.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3b.Location = New System.Drawing.Point(9, 148)
        Me.txt3b.Name = "txt3b"
        Me.txt3b.Size = New System.Drawing.Size(148, 22)
        Me.txt3b.TabIndex = 81
        '
        'txt2b
        '
        Me.txt2b.Enabled = False
        Me.txt2b.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2b.Location = New System.Drawing.Point(9, 122)
        Me.txt2b.Name = "txt2b"
        Me.txt2b.Size = New System.Drawing.Size(148, 22)
        Me.txt2b.TabIndex = 80
        '
        'txt1b
        '
        Me.txt1b.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1b.Location = New System.Drawing.Point(9, 96)
        Me.txt1b.Name = "txt1b"
        Me.txt1b.Size = New System.Drawing.Size(148, 22)
        Me.txt1b.TabIndex = 79
        '
        'btnclear
        '
        Me.btnclear.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclear.Location = New System.Drawing.Point(213, 437)
        Me.btnclear.Name = "btnclear"
        Me.btnclear.Size = New System.Drawing.Size(78, 55)
        Me.btnclear.TabIndex = 78
        Me.btnclear.Text = "Clear All"
        Me.btnclear.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose.Location = New System.Drawing.Point(379, 437)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(78, 55)
        Me.btnclose.TabIndex = 77
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btncreate
        '
        Me.btncreate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncreate.Location = New System.Drawing.Point(297, 437)
        Me.btncreate.Name = "btncreate"
        Me.btncreate.Size = New System.Drawing.Size(76, 55)
        Me.btncreate.TabIndex = 76
        Me.btncreate.Text = "Create"
        Me.btncreate.UseVisualStyleBackColor = True
        '
        'txt12
        '
        Me.txt12.Enabled = False
        Me.txt12.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt12.Location = New System.Drawing.Point(173, 382)
        Me.txt12.Name = "txt12"
        Me.txt12.Size = New System.Drawing.Size(284, 22)
        Me.txt12.TabIndex = 75
        '
        'txt11
        '
        Me.txt11.Enabled = False
        Me.txt11.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt11.Location = New System.Drawing.Point(173, 356)
        Me.txt11.Name = "txt11"
        Me.txt11.Size = New System.Drawing.Size(284, 22)
        Me.txt11.TabIndex = 74
        '
        'txt10
        '
        Me.txt10.Enabled = False
        Me.txt10.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt10.Location = New System.Drawing.Point(173, 330)
        Me.txt10.Name = "txt10"
        Me.txt10.Size = New System.Drawing.Size(284, 22)
        Me.txt10.TabIndex = 73
        '
        'txt9
        '
        Me.txt9.Enabled = False
        Me.txt9.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt9.Location = New System.Drawing.Point(173, 304)
        Me.txt9.Name = "txt9"
        Me.txt9.Size = New System.Drawing.Size(284, 22)
        Me.txt9.TabIndex = 72
        '
        'txt8
        '
        Me.txt8.Enabled = False
        Me.txt8.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt8.Location = New System.Drawing.Point(173, 278)
        Me.txt8.Name = "txt8"
        Me.txt8.Size = New System.Drawing.Size(284, 22)
        Me.txt8.TabIndex = 71
        '
        'txt7
        '
        Me.txt7.Enabled = False
        Me.txt7.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt7.Location = New System.Drawing.Point(173, 252)
        Me.txt7.Name = "txt7"
        Me.txt7.Size = New System.Drawing.Size(284, 22)
        Me.txt7.TabIndex = 70
        '
        'txt6
        '
        Me.txt6.Enabled = False
        Me.txt6.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6.Location = New System.Drawing.Point(173, 226)
        Me.txt6.Name = "txt6"
        Me.txt6.Size = New System.Drawing.Size(284, 22)
        Me.txt6.TabIndex = 69
        '
        'txt5
        '
        Me.txt5.Enabled = False
        Me.txt5.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5.Location = New System.Drawing.Point(173, 200)
        Me.txt5.Name = "txt5"
        Me.txt5.Size = New System.Drawing.Size(284, 22)
        Me.txt5.TabIndex = 68
        '
        'txt4
        '
        Me.txt4.Enabled = False
        Me.txt4.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4.Location = New System.Drawing.Point(173, 174)
        Me.txt4.Name = "txt4"
        Me.txt4.Size = New System.Drawing.Size(284, 22)
        Me.txt4.TabIndex = 67
        '
        'txt3
        '
        Me.txt3.Enabled = False
        Me.txt3.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3.Location = New System.Drawing.Point(173, 148)
        Me.txt3.Name = "txt3"
        Me.txt3.Size = New System.Drawing.Size(284, 22)
        Me.txt3.TabIndex = 66
        '
        'txt2
        '
        Me.txt2.Enabled = False
        Me.txt2.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2.Location = New System.Drawing.Point(173, 122)
        Me.txt2.Name = "txt2"
        Me.txt2.Size = New System.Drawing.Size(284, 22)
        Me.txt2.TabIndex = 65
        '
        'txt1
        '
        Me.txt1.Enabled = False
        Me.txt1.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1.Location = New System.Drawing.Point(173, 96)
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(284, 22)
        Me.txt1.TabIndex = 64
        '
        'chkchange
        '
        Me.chkchange.AutoSize = True
        Me.chkchange.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkchange.Location = New System.Drawing.Point(9, 410)
        Me.chkchange.Name = "chkchange"
        Me.chkchange.Size = New System.Drawing.Size(183, 17)
        Me.chkchange.TabIndex = 122
        Me.chkchange.Text = "Set homepage to custom page"
        Me.chkchange.UseVisualStyleBackColor = True
        '
        'lblhelp
        '
        Me.lblhelp.AutoSize = True
        Me.lblhelp.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblhelp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblhelp.Location = New System.Drawing.Point(166, 440)
        Me.lblhelp.Name = "lblhelp"
        Me.lblhelp.Size = New System.Drawing.Size(37, 37)
        Me.lblhelp.TabIndex = 123
        Me.lblhelp.Text = "?"
        '
        'homepagecreator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(468, 504)
        Me.Controls.Add(Me.lblhelp)
        Me.Controls.Add(Me.chkchange)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblurl)
        Me.Controls.Add(Me.lblname)
        Me.Controls.Add(Me.lbltitle)
        Me.Controls.Add(Me.txttitle)
        Me.Controls.Add(Me.txt12b)
        Me.Controls.Add(Me.txt11b)
        Me.Controls.Add(Me.txt10b)
        Me.Controls.Add(Me.txt9b)
        Me.Controls.Add(Me.txt8b)
        Me.Controls.Add(Me.txt7b)
        Me.Controls.Add(Me.txt6b)
        Me.Controls.Add(Me.txt5b)
        Me.Controls.Add(Me.txt4b)
        Me.Controls.Add(Me.txt3b)
        Me.Controls.Add(Me.txt2b)
        Me.Controls.Add(Me.txt1b)
        Me.Controls.Add(Me.btnclear)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btncreate)
        Me.Controls.Add(Me.txt12)
        Me.Controls.Add(Me.txt11)
        Me.Controls.Add(Me.txt10)
        Me.Controls.Add(Me.txt9)
        Me.Controls.Add(Me.txt8)
        Me.Controls.Add(Me.txt7)
        Me.Controls.Add(Me.txt6)
        Me.Controls.Add(Me.txt5)
        Me.Controls.Add(Me.txt4)
        Me.Controls.Add(Me.txt3)
        Me.Controls.Add(Me.txt2)
        Me.Controls.Add(Me.txt1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "homepagecreator"
        Me.Text = "Create a custom homepage"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblurl As System.Windows.Forms.Label
    Friend WithEvents lblname As System.Windows.Forms.Label
    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents txttitle As System.Windows.Forms.TextBox
    Friend WithEvents txt12b As System.Windows.Forms.TextBox
    Friend WithEvents txt11b As System.Windows.Forms.TextBox
    Friend WithEvents txt10b As System.Windows.Forms.TextBox
    Friend WithEvents txt9b As System.Windows.Forms.TextBox
    Friend WithEvents txt8b As System.Windows.Forms.TextBox
    Friend WithEvents txt7b As System.Windows.Forms.TextBox
    Friend WithEvents txt6b As System.Windows.Forms.TextBox
    Friend WithEvents txt5b As System.Windows.Forms.TextBox
    Friend WithEvents txt4b As System.Windows.Forms.TextBox
    Friend WithEvents txt3b As System.Windows.Forms.TextBox
    Friend WithEvents txt2b As System.Windows.Forms.TextBox
    Friend WithEvents txt1b As System.Windows.Forms.TextBox
    Friend WithEvents btnclear As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btncreate As System.Windows.Forms.Button
    Friend WithEvents txt12 As System.Windows.Forms.TextBox
    Friend WithEvents txt11 As System.Windows.Forms.TextBox
    Friend WithEvents txt10 As System.Windows.Forms.TextBox
    Friend WithEvents txt9 As System.Windows.Forms.TextBox
    Friend WithEvents txt8 As System.Windows.Forms.TextBox
    Friend WithEvents txt7 As System.Windows.Forms.TextBox
    Friend WithEvents txt6 As System.Windows.Forms.TextBox
    Friend WithEvents txt5 As System.Windows.Forms.TextBox
    Friend WithEvents txt4 As System.Windows.Forms.TextBox
    Friend WithEvents txt3 As System.Windows.Forms.TextBox
    Friend WithEvents txt2 As System.Windows.Forms.TextBox
    Friend WithEvents txt1 As System.Windows.Forms.TextBox
    Friend WithEvents chkchange As System.Windows.Forms.CheckBox
    Friend WithEvents lblhelp As System.Windows.Forms.Label
End Class
