<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmtrial
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmtrial))
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btngetid = New System.Windows.Forms.Button()
        Me.txtexpdate = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtproductkey = New System.Windows.Forms.TextBox()
        Me.txtactivationid = New System.Windows.Forms.TextBox()
        Me.txtserialno = New System.Windows.Forms.TextBox()
        Me.txthardwareid = New System.Windows.Forms.TextBox()
        Me.btnAvtivate = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtstartdate = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtproprietor = New System.Windows.Forms.TextBox()
        Me.txtcontact = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtaddress = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.proid = New System.Windows.Forms.Button()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnpreactivate = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtlastname = New System.Windows.Forms.TextBox()
        Me.txtcontact2 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtmail = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.totdays = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(11, 435)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(233, 20)
        Me.LinkLabel1.TabIndex = 63
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Getting Product key Contact Us"
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.BackColor = System.Drawing.Color.LightGray
        Me.Button2.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(596, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(85, 40)
        Me.Button2.TabIndex = 67
        Me.Button2.Text = "Exit"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'btngetid
        '
        Me.btngetid.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btngetid.Location = New System.Drawing.Point(521, 268)
        Me.btngetid.Name = "btngetid"
        Me.btngetid.Size = New System.Drawing.Size(160, 34)
        Me.btngetid.TabIndex = 63
        Me.btngetid.Text = "Get Product Key"
        Me.btngetid.UseVisualStyleBackColor = True
        '
        'txtexpdate
        '
        Me.txtexpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtexpdate.Location = New System.Drawing.Point(164, 271)
        Me.txtexpdate.Name = "txtexpdate"
        Me.txtexpdate.ReadOnly = True
        Me.txtexpdate.Size = New System.Drawing.Size(132, 26)
        Me.txtexpdate.TabIndex = 50
        Me.txtexpdate.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(109, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 20)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Start Date:"
        Me.Label2.Visible = False
        '
        'txtname
        '
        Me.txtname.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtname.Location = New System.Drawing.Point(164, 105)
        Me.txtname.MaxLength = 30
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(201, 26)
        Me.txtname.TabIndex = 55
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(28, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 20)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "Company Name:"
        '
        'txtproductkey
        '
        Me.txtproductkey.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtproductkey.Location = New System.Drawing.Point(164, 308)
        Me.txtproductkey.Name = "txtproductkey"
        Me.txtproductkey.Size = New System.Drawing.Size(517, 22)
        Me.txtproductkey.TabIndex = 64
        '
        'txtactivationid
        '
        Me.txtactivationid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtactivationid.Location = New System.Drawing.Point(64, 58)
        Me.txtactivationid.Name = "txtactivationid"
        Me.txtactivationid.Size = New System.Drawing.Size(26, 22)
        Me.txtactivationid.TabIndex = 52
        Me.txtactivationid.Visible = False
        '
        'txtserialno
        '
        Me.txtserialno.Location = New System.Drawing.Point(64, 32)
        Me.txtserialno.Name = "txtserialno"
        Me.txtserialno.Size = New System.Drawing.Size(26, 20)
        Me.txtserialno.TabIndex = 51
        Me.txtserialno.Visible = False
        '
        'txthardwareid
        '
        Me.txthardwareid.Location = New System.Drawing.Point(164, 240)
        Me.txthardwareid.Name = "txthardwareid"
        Me.txthardwareid.ReadOnly = True
        Me.txthardwareid.Size = New System.Drawing.Size(226, 20)
        Me.txthardwareid.TabIndex = 58
        Me.txthardwareid.Visible = False
        '
        'btnAvtivate
        '
        Me.btnAvtivate.BackColor = System.Drawing.Color.Gainsboro
        Me.btnAvtivate.Font = New System.Drawing.Font("Microsoft YaHei UI", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAvtivate.Location = New System.Drawing.Point(558, 336)
        Me.btnAvtivate.Name = "btnAvtivate"
        Me.btnAvtivate.Size = New System.Drawing.Size(125, 39)
        Me.btnAvtivate.TabIndex = 65
        Me.btnAvtivate.Text = "Activate"
        Me.btnAvtivate.UseVisualStyleBackColor = False
        Me.btnAvtivate.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(30, 277)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 20)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = "Expiry Date:"
        Me.Label5.Visible = False
        '
        'txtstartdate
        '
        Me.txtstartdate.Enabled = False
        Me.txtstartdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstartdate.Location = New System.Drawing.Point(202, 2)
        Me.txtstartdate.Name = "txtstartdate"
        Me.txtstartdate.Size = New System.Drawing.Size(60, 26)
        Me.txtstartdate.TabIndex = 65
        Me.txtstartdate.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(252, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(155, 20)
        Me.Label3.TabIndex = 66
        Me.Label3.Text = "Welcome to HC Lab "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(160, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(347, 20)
        Me.Label6.TabIndex = 67
        Me.Label6.Text = "Get a 60 Days Trial Please Activate the Product "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "Act ID"
        Me.Label4.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 71
        Me.Label7.Text = "HD ID"
        Me.Label7.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 13)
        Me.Label8.TabIndex = 72
        Me.Label8.Text = "Sr NO"
        Me.Label8.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(28, 149)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(132, 20)
        Me.Label9.TabIndex = 73
        Me.Label9.Text = "Proprietor Name :"
        '
        'txtproprietor
        '
        Me.txtproprietor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtproprietor.Location = New System.Drawing.Point(164, 143)
        Me.txtproprietor.MaxLength = 21
        Me.txtproprietor.Name = "txtproprietor"
        Me.txtproprietor.Size = New System.Drawing.Size(201, 26)
        Me.txtproprietor.TabIndex = 57
        '
        'txtcontact
        '
        Me.txtcontact.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcontact.Location = New System.Drawing.Point(487, 143)
        Me.txtcontact.MaxLength = 10
        Me.txtcontact.Name = "txtcontact"
        Me.txtcontact.Size = New System.Drawing.Size(133, 26)
        Me.txtcontact.TabIndex = 58
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(371, 149)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 20)
        Me.Label10.TabIndex = 75
        Me.Label10.Text = "Contact No. 1."
        '
        'txtaddress
        '
        Me.txtaddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtaddress.Location = New System.Drawing.Point(164, 206)
        Me.txtaddress.MaxLength = 65
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.Size = New System.Drawing.Size(517, 26)
        Me.txtaddress.TabIndex = 61
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(30, 212)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 20)
        Me.Label11.TabIndex = 78
        Me.Label11.Text = "Address :"
        '
        'proid
        '
        Me.proid.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.proid.Location = New System.Drawing.Point(521, 233)
        Me.proid.Name = "proid"
        Me.proid.Size = New System.Drawing.Size(160, 34)
        Me.proid.TabIndex = 62
        Me.proid.Text = "Get Product ID"
        Me.proid.UseVisualStyleBackColor = True
        Me.proid.Visible = False
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.CalendarMonthBackground = System.Drawing.SystemColors.InactiveBorder
        Me.DateTimePicker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DateTimePicker1.Location = New System.Drawing.Point(295, 272)
        Me.DateTimePicker1.MaxDate = New Date(2040, 12, 31, 0, 0, 0, 0)
        Me.DateTimePicker1.MinDate = New Date(2022, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(22, 22)
        Me.DateTimePicker1.TabIndex = 80
        Me.DateTimePicker1.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(30, 241)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 20)
        Me.Label12.TabIndex = 81
        Me.Label12.Text = "Product ID"
        Me.Label12.Visible = False
        '
        'btnpreactivate
        '
        Me.btnpreactivate.BackColor = System.Drawing.Color.Gainsboro
        Me.btnpreactivate.Font = New System.Drawing.Font("Microsoft YaHei UI", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnpreactivate.ForeColor = System.Drawing.Color.Red
        Me.btnpreactivate.Location = New System.Drawing.Point(561, 378)
        Me.btnpreactivate.Name = "btnpreactivate"
        Me.btnpreactivate.Size = New System.Drawing.Size(122, 34)
        Me.btnpreactivate.TabIndex = 66
        Me.btnpreactivate.Text = "Activate"
        Me.btnpreactivate.UseVisualStyleBackColor = False
        Me.btnpreactivate.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(371, 108)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 20)
        Me.Label13.TabIndex = 83
        Me.Label13.Text = "Last Name:"
        '
        'txtlastname
        '
        Me.txtlastname.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlastname.Location = New System.Drawing.Point(467, 102)
        Me.txtlastname.MaxLength = 30
        Me.txtlastname.Name = "txtlastname"
        Me.txtlastname.Size = New System.Drawing.Size(399, 26)
        Me.txtlastname.TabIndex = 56
        '
        'txtcontact2
        '
        Me.txtcontact2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcontact2.Location = New System.Drawing.Point(733, 143)
        Me.txtcontact2.MaxLength = 10
        Me.txtcontact2.Name = "txtcontact2"
        Me.txtcontact2.Size = New System.Drawing.Size(133, 26)
        Me.txtcontact2.TabIndex = 59
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(626, 149)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 20)
        Me.Label14.TabIndex = 86
        Me.Label14.Text = "Contact No. 2."
        '
        'txtmail
        '
        Me.txtmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmail.Location = New System.Drawing.Point(164, 175)
        Me.txtmail.MaxLength = 30
        Me.txtmail.Name = "txtmail"
        Me.txtmail.Size = New System.Drawing.Size(517, 26)
        Me.txtmail.TabIndex = 60
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(30, 181)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 20)
        Me.Label15.TabIndex = 88
        Me.Label15.Text = "E-Mail"
        '
        'totdays
        '
        Me.totdays.AutoSize = True
        Me.totdays.Location = New System.Drawing.Point(12, 391)
        Me.totdays.Name = "totdays"
        Me.totdays.Size = New System.Drawing.Size(41, 13)
        Me.totdays.TabIndex = 89
        Me.totdays.Text = "totdays"
        '
        'frmtrial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(874, 416)
        Me.Controls.Add(Me.totdays)
        Me.Controls.Add(Me.txtmail)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtcontact2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtlastname)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btnpreactivate)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.proid)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtaddress)
        Me.Controls.Add(Me.txtcontact)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtproprietor)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtstartdate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btngetid)
        Me.Controls.Add(Me.txtexpdate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtname)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtproductkey)
        Me.Controls.Add(Me.txtactivationid)
        Me.Controls.Add(Me.txtserialno)
        Me.Controls.Add(Me.txthardwareid)
        Me.Controls.Add(Me.btnAvtivate)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmtrial"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LinkLabel1 As LinkLabel
    Private WithEvents Button2 As Button
    Friend WithEvents btngetid As Button
    Friend WithEvents txtexpdate As TextBox
    Private WithEvents Label2 As Label
    Friend WithEvents txtname As TextBox
    Private WithEvents Label1 As Label
    Friend WithEvents txtproductkey As TextBox
    Private WithEvents txtactivationid As TextBox
    Private WithEvents txtserialno As TextBox
    Private WithEvents txthardwareid As TextBox
    Private WithEvents btnAvtivate As Button
    Private WithEvents Label5 As Label
    Friend WithEvents txtstartdate As TextBox
    Private WithEvents Label3 As Label
    Private WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Private WithEvents Label9 As Label
    Friend WithEvents txtproprietor As TextBox
    Friend WithEvents txtcontact As TextBox
    Private WithEvents Label10 As Label
    Friend WithEvents txtaddress As TextBox
    Private WithEvents Label11 As Label
    Friend WithEvents proid As Button
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Private WithEvents Label12 As Label
    Private WithEvents btnpreactivate As Button
    Private WithEvents Label13 As Label
    Friend WithEvents txtlastname As TextBox
    Friend WithEvents txtcontact2 As TextBox
    Private WithEvents Label14 As Label
    Friend WithEvents txtmail As TextBox
    Private WithEvents Label15 As Label
    Friend WithEvents totdays As Label
End Class
