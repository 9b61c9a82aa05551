<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Company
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Company))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.EXITToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UPDATEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.Lab_Name = New System.Windows.Forms.Label()
        Me.txtproprietor = New System.Windows.Forms.TextBox()
        Me.txtcontact = New System.Windows.Forms.TextBox()
        Me.txtaddress = New System.Windows.Forms.TextBox()
        Me.txtlegal = New System.Windows.Forms.TextBox()
        Me.txtauth = New System.Windows.Forms.TextBox()
        Me.txtregd = New System.Windows.Forms.TextBox()
        Me.txttag = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtid = New System.Windows.Forms.TextBox()
        Me.txtid1 = New System.Windows.Forms.TextBox()
        Me.txtsign = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtreport = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtmob = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtlastname = New System.Windows.Forms.TextBox()
        Me.txtrptwithout = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtemail = New System.Windows.Forms.TextBox()
        Me.LabelFontName = New System.Windows.Forms.Label()
        Me.txtcomfontname = New System.Windows.Forms.TextBox()
        Me.LabelFontSize = New System.Windows.Forms.Label()
        Me.txtcomfontsize = New System.Windows.Forms.TextBox()
        Me.chkcombold = New System.Windows.Forms.CheckBox()
        Me.chkcomitalic = New System.Windows.Forms.CheckBox()
        Me.LabelColor = New System.Windows.Forms.Label()
        Me.txtcomfontcolor = New System.Windows.Forms.TextBox()
        Me.btnColor = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.btnBrowseFont = New System.Windows.Forms.Button()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LabelLogo = New System.Windows.Forms.Label()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.btnBrowseLogo = New System.Windows.Forms.Button()
        Me.txtLogoPath = New System.Windows.Forms.TextBox()
        Me.LabelLogo2 = New System.Windows.Forms.Label()
        Me.picLogo2 = New System.Windows.Forms.PictureBox()
        Me.btnBrowseLogo2 = New System.Windows.Forms.Button()
        Me.txtLogo2Path = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnBrowseFont_last = New System.Windows.Forms.Button()
        Me.btnColor_last = New System.Windows.Forms.Button()
        Me.txtcomfontcolor_last = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkcomitalic_last = New System.Windows.Forms.CheckBox()
        Me.chkcombold_last = New System.Windows.Forms.CheckBox()
        Me.txtcomfontsize_last = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtcomfontname_last = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnBrowseFont_other = New System.Windows.Forms.Button()
        Me.btnColor_other = New System.Windows.Forms.Button()
        Me.txtcomfontcolor_other = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chkcomitalic_other = New System.Windows.Forms.CheckBox()
        Me.chkcombold_other = New System.Windows.Forms.CheckBox()
        Me.txtcomfontsize_other = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtcomfontname_other = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.com_font_factor_other = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.com_font_factor_last = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.com_font_factor = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Modern No. 20", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label1.Location = New System.Drawing.Point(271, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(352, 36)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Basic Detail Updation"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(40, 40)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EXITToolStripMenuItem, Me.UPDATEToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 629)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MenuStrip1.Size = New System.Drawing.Size(1056, 48)
        Me.MenuStrip1.TabIndex = 56
        Me.MenuStrip1.TabStop = True
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'EXITToolStripMenuItem
        '
        Me.EXITToolStripMenuItem.Image = CType(resources.GetObject("EXITToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EXITToolStripMenuItem.Name = "EXITToolStripMenuItem"
        Me.EXITToolStripMenuItem.Size = New System.Drawing.Size(94, 44)
        Me.EXITToolStripMenuItem.Text = "EXIT"
        '
        'UPDATEToolStripMenuItem
        '
        Me.UPDATEToolStripMenuItem.Image = CType(resources.GetObject("UPDATEToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UPDATEToolStripMenuItem.Name = "UPDATEToolStripMenuItem"
        Me.UPDATEToolStripMenuItem.Size = New System.Drawing.Size(124, 44)
        Me.UPDATEToolStripMenuItem.Text = "UPDATE"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(3, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(950, 57)
        Me.Panel1.TabIndex = 26
        '
        'txtname
        '
        Me.txtname.Enabled = False
        Me.txtname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtname.Location = New System.Drawing.Point(144, 114)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(331, 22)
        Me.txtname.TabIndex = 28
        '
        'Lab_Name
        '
        Me.Lab_Name.AutoSize = True
        Me.Lab_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lab_Name.Location = New System.Drawing.Point(21, 117)
        Me.Lab_Name.Name = "Lab_Name"
        Me.Lab_Name.Size = New System.Drawing.Size(117, 16)
        Me.Lab_Name.TabIndex = 29
        Me.Lab_Name.Text = "Lab_First Name"
        '
        'txtproprietor
        '
        Me.txtproprietor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtproprietor.Location = New System.Drawing.Point(144, 170)
        Me.txtproprietor.Name = "txtproprietor"
        Me.txtproprietor.Size = New System.Drawing.Size(331, 22)
        Me.txtproprietor.TabIndex = 30
        '
        'txtcontact
        '
        Me.txtcontact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcontact.Location = New System.Drawing.Point(144, 196)
        Me.txtcontact.Name = "txtcontact"
        Me.txtcontact.Size = New System.Drawing.Size(331, 22)
        Me.txtcontact.TabIndex = 31
        '
        'txtaddress
        '
        Me.txtaddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtaddress.Location = New System.Drawing.Point(144, 270)
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.Size = New System.Drawing.Size(331, 22)
        Me.txtaddress.TabIndex = 33
        '
        'txtlegal
        '
        Me.txtlegal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlegal.Location = New System.Drawing.Point(688, 189)
        Me.txtlegal.Name = "txtlegal"
        Me.txtlegal.Size = New System.Drawing.Size(308, 22)
        Me.txtlegal.TabIndex = 37
        '
        'txtauth
        '
        Me.txtauth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtauth.Location = New System.Drawing.Point(688, 163)
        Me.txtauth.Name = "txtauth"
        Me.txtauth.Size = New System.Drawing.Size(308, 22)
        Me.txtauth.TabIndex = 36
        '
        'txtregd
        '
        Me.txtregd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtregd.Location = New System.Drawing.Point(688, 137)
        Me.txtregd.Name = "txtregd"
        Me.txtregd.Size = New System.Drawing.Size(308, 22)
        Me.txtregd.TabIndex = 35
        '
        'txttag
        '
        Me.txttag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttag.Location = New System.Drawing.Point(688, 111)
        Me.txttag.Name = "txttag"
        Me.txttag.Size = New System.Drawing.Size(308, 22)
        Me.txttag.TabIndex = 34
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(21, 173)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 16)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Proprietor"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(21, 199)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 16)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Mob. No."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(21, 273)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 16)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Address"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(522, 195)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 16)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Legal"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(522, 169)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 16)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Authorization"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(522, 143)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 16)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "Registration"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(522, 117)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 16)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "Tag"
        '
        'txtid
        '
        Me.txtid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtid.Location = New System.Drawing.Point(144, 82)
        Me.txtid.Name = "txtid"
        Me.txtid.Size = New System.Drawing.Size(56, 22)
        Me.txtid.TabIndex = 44
        Me.txtid.Visible = False
        '
        'txtid1
        '
        Me.txtid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtid1.Location = New System.Drawing.Point(688, 82)
        Me.txtid1.Name = "txtid1"
        Me.txtid1.Size = New System.Drawing.Size(56, 22)
        Me.txtid1.TabIndex = 45
        Me.txtid1.Visible = False
        '
        'txtsign
        '
        Me.txtsign.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsign.Location = New System.Drawing.Point(689, 217)
        Me.txtsign.Name = "txtsign"
        Me.txtsign.Size = New System.Drawing.Size(308, 22)
        Me.txtsign.TabIndex = 38
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(522, 220)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 16)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Auth. Sign"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(521, 248)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 16)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "Report Type"
        '
        'txtreport
        '
        Me.txtreport.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtreport.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtreport.FormattingEnabled = True
        Me.txtreport.Items.AddRange(New Object() {"Default", "R-Model-1", "R-Model-2", "R-Model-3", "R-Model-4", "R-Model-5", "R-Model-6"})
        Me.txtreport.Location = New System.Drawing.Point(689, 247)
        Me.txtreport.Name = "txtreport"
        Me.txtreport.Size = New System.Drawing.Size(244, 21)
        Me.txtreport.TabIndex = 39
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(21, 226)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 16)
        Me.Label11.TabIndex = 52
        Me.Label11.Text = "Mob. No."
        '
        'txtmob
        '
        Me.txtmob.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmob.Location = New System.Drawing.Point(144, 223)
        Me.txtmob.Name = "txtmob"
        Me.txtmob.Size = New System.Drawing.Size(331, 22)
        Me.txtmob.TabIndex = 32
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(21, 145)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(116, 16)
        Me.Label12.TabIndex = 54
        Me.Label12.Text = "Lab_Last Name"
        '
        'txtlastname
        '
        Me.txtlastname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlastname.Location = New System.Drawing.Point(144, 142)
        Me.txtlastname.Name = "txtlastname"
        Me.txtlastname.Size = New System.Drawing.Size(331, 22)
        Me.txtlastname.TabIndex = 29
        '
        'txtrptwithout
        '
        Me.txtrptwithout.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtrptwithout.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtrptwithout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.txtrptwithout.FormattingEnabled = True
        Me.txtrptwithout.Location = New System.Drawing.Point(689, 270)
        Me.txtrptwithout.Name = "txtrptwithout"
        Me.txtrptwithout.Size = New System.Drawing.Size(244, 21)
        Me.txtrptwithout.TabIndex = 55
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(521, 275)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(162, 16)
        Me.Label13.TabIndex = 56
        Me.Label13.Text = "Report without Header"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(21, 250)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 16)
        Me.Label14.TabIndex = 58
        Me.Label14.Text = "E-mail"
        '
        'txtemail
        '
        Me.txtemail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtemail.Location = New System.Drawing.Point(144, 247)
        Me.txtemail.Name = "txtemail"
        Me.txtemail.Size = New System.Drawing.Size(331, 22)
        Me.txtemail.TabIndex = 33
        '
        'LabelFontName
        '
        Me.LabelFontName.AutoSize = True
        Me.LabelFontName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFontName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelFontName.Location = New System.Drawing.Point(21, 381)
        Me.LabelFontName.Name = "LabelFontName"
        Me.LabelFontName.Size = New System.Drawing.Size(83, 16)
        Me.LabelFontName.TabIndex = 60
        Me.LabelFontName.Text = "Font Name"
        '
        'txtcomfontname
        '
        Me.txtcomfontname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcomfontname.Location = New System.Drawing.Point(120, 379)
        Me.txtcomfontname.Name = "txtcomfontname"
        Me.txtcomfontname.Size = New System.Drawing.Size(171, 22)
        Me.txtcomfontname.TabIndex = 61
        '
        'LabelFontSize
        '
        Me.LabelFontSize.AutoSize = True
        Me.LabelFontSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFontSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelFontSize.Location = New System.Drawing.Point(297, 384)
        Me.LabelFontSize.Name = "LabelFontSize"
        Me.LabelFontSize.Size = New System.Drawing.Size(72, 16)
        Me.LabelFontSize.TabIndex = 62
        Me.LabelFontSize.Text = "Font Size"
        '
        'txtcomfontsize
        '
        Me.txtcomfontsize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcomfontsize.Location = New System.Drawing.Point(376, 382)
        Me.txtcomfontsize.Name = "txtcomfontsize"
        Me.txtcomfontsize.Size = New System.Drawing.Size(50, 22)
        Me.txtcomfontsize.TabIndex = 63
        '
        'chkcombold
        '
        Me.chkcombold.AutoSize = True
        Me.chkcombold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcombold.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkcombold.Location = New System.Drawing.Point(460, 385)
        Me.chkcombold.Name = "chkcombold"
        Me.chkcombold.Size = New System.Drawing.Size(59, 20)
        Me.chkcombold.TabIndex = 64
        Me.chkcombold.Text = "Bold"
        Me.chkcombold.UseVisualStyleBackColor = True
        '
        'chkcomitalic
        '
        Me.chkcomitalic.AutoSize = True
        Me.chkcomitalic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcomitalic.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkcomitalic.Location = New System.Drawing.Point(541, 383)
        Me.chkcomitalic.Name = "chkcomitalic"
        Me.chkcomitalic.Size = New System.Drawing.Size(60, 20)
        Me.chkcomitalic.TabIndex = 65
        Me.chkcomitalic.Text = "Italic"
        Me.chkcomitalic.UseVisualStyleBackColor = True
        '
        'LabelColor
        '
        Me.LabelColor.AutoSize = True
        Me.LabelColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelColor.Location = New System.Drawing.Point(615, 383)
        Me.LabelColor.Name = "LabelColor"
        Me.LabelColor.Size = New System.Drawing.Size(79, 16)
        Me.LabelColor.TabIndex = 66
        Me.LabelColor.Text = "Font Color"
        '
        'txtcomfontcolor
        '
        Me.txtcomfontcolor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcomfontcolor.Location = New System.Drawing.Point(700, 377)
        Me.txtcomfontcolor.Name = "txtcomfontcolor"
        Me.txtcomfontcolor.Size = New System.Drawing.Size(100, 22)
        Me.txtcomfontcolor.TabIndex = 67
        '
        'btnColor
        '
        Me.btnColor.Location = New System.Drawing.Point(806, 376)
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Size = New System.Drawing.Size(30, 25)
        Me.btnColor.TabIndex = 68
        Me.btnColor.Text = "..."
        Me.btnColor.UseVisualStyleBackColor = True
        '
        'btnBrowseFont
        '
        Me.btnBrowseFont.Location = New System.Drawing.Point(258, 379)
        Me.btnBrowseFont.Name = "btnBrowseFont"
        Me.btnBrowseFont.Size = New System.Drawing.Size(33, 25)
        Me.btnBrowseFont.TabIndex = 69
        Me.btnBrowseFont.Text = "..."
        Me.btnBrowseFont.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Modern No. 20", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label15.Location = New System.Drawing.Point(390, 310)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(270, 24)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "Font Detail form Lab name"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelLogo
        '
        Me.LabelLogo.AutoSize = True
        Me.LabelLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLogo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelLogo.Location = New System.Drawing.Point(16, 577)
        Me.LabelLogo.Name = "LabelLogo"
        Me.LabelLogo.Size = New System.Drawing.Size(90, 16)
        Me.LabelLogo.TabIndex = 70
        Me.LabelLogo.Text = "Logo Image"
        '
        'picLogo
        '
        Me.picLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picLogo.Location = New System.Drawing.Point(139, 562)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(100, 50)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 71
        Me.picLogo.TabStop = False
        '
        'btnBrowseLogo
        '
        Me.btnBrowseLogo.Location = New System.Drawing.Point(250, 587)
        Me.btnBrowseLogo.Name = "btnBrowseLogo"
        Me.btnBrowseLogo.Size = New System.Drawing.Size(100, 25)
        Me.btnBrowseLogo.TabIndex = 72
        Me.btnBrowseLogo.Text = "Upload Logo"
        Me.btnBrowseLogo.UseVisualStyleBackColor = True
        '
        'txtLogoPath
        '
        Me.txtLogoPath.Location = New System.Drawing.Point(360, 590)
        Me.txtLogoPath.Name = "txtLogoPath"
        Me.txtLogoPath.ReadOnly = True
        Me.txtLogoPath.Size = New System.Drawing.Size(300, 20)
        Me.txtLogoPath.TabIndex = 73
        '
        'LabelLogo2
        '
        Me.LabelLogo2.AutoSize = True
        Me.LabelLogo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLogo2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelLogo2.Location = New System.Drawing.Point(16, 627)
        Me.LabelLogo2.Name = "LabelLogo2"
        Me.LabelLogo2.Size = New System.Drawing.Size(83, 16)
        Me.LabelLogo2.TabIndex = 74
        Me.LabelLogo2.Text = "Right Logo"
        '
        'picLogo2
        '
        Me.picLogo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picLogo2.Location = New System.Drawing.Point(139, 622)
        Me.picLogo2.Name = "picLogo2"
        Me.picLogo2.Size = New System.Drawing.Size(100, 50)
        Me.picLogo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo2.TabIndex = 75
        Me.picLogo2.TabStop = False
        '
        'btnBrowseLogo2
        '
        Me.btnBrowseLogo2.Location = New System.Drawing.Point(250, 637)
        Me.btnBrowseLogo2.Name = "btnBrowseLogo2"
        Me.btnBrowseLogo2.Size = New System.Drawing.Size(100, 25)
        Me.btnBrowseLogo2.TabIndex = 76
        Me.btnBrowseLogo2.Text = "Upload Logo 2"
        Me.btnBrowseLogo2.UseVisualStyleBackColor = True
        '
        'txtLogo2Path
        '
        Me.txtLogo2Path.Location = New System.Drawing.Point(360, 640)
        Me.txtLogo2Path.Name = "txtLogo2Path"
        Me.txtLogo2Path.ReadOnly = True
        Me.txtLogo2Path.Size = New System.Drawing.Size(300, 20)
        Me.txtLogo2Path.TabIndex = 77
        '
        'btnBrowseFont_last
        '
        Me.btnBrowseFont_last.Location = New System.Drawing.Point(258, 437)
        Me.btnBrowseFont_last.Name = "btnBrowseFont_last"
        Me.btnBrowseFont_last.Size = New System.Drawing.Size(33, 25)
        Me.btnBrowseFont_last.TabIndex = 87
        Me.btnBrowseFont_last.Text = "..."
        Me.btnBrowseFont_last.UseVisualStyleBackColor = True
        '
        'btnColor_last
        '
        Me.btnColor_last.Location = New System.Drawing.Point(806, 436)
        Me.btnColor_last.Name = "btnColor_last"
        Me.btnColor_last.Size = New System.Drawing.Size(30, 25)
        Me.btnColor_last.TabIndex = 86
        Me.btnColor_last.Text = "..."
        Me.btnColor_last.UseVisualStyleBackColor = True
        '
        'txtcomfontcolor_last
        '
        Me.txtcomfontcolor_last.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcomfontcolor_last.Location = New System.Drawing.Point(700, 437)
        Me.txtcomfontcolor_last.Name = "txtcomfontcolor_last"
        Me.txtcomfontcolor_last.Size = New System.Drawing.Size(100, 22)
        Me.txtcomfontcolor_last.TabIndex = 85
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(615, 443)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 16)
        Me.Label16.TabIndex = 84
        Me.Label16.Text = "Font Color"
        '
        'chkcomitalic_last
        '
        Me.chkcomitalic_last.AutoSize = True
        Me.chkcomitalic_last.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcomitalic_last.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkcomitalic_last.Location = New System.Drawing.Point(541, 443)
        Me.chkcomitalic_last.Name = "chkcomitalic_last"
        Me.chkcomitalic_last.Size = New System.Drawing.Size(60, 20)
        Me.chkcomitalic_last.TabIndex = 83
        Me.chkcomitalic_last.Text = "Italic"
        Me.chkcomitalic_last.UseVisualStyleBackColor = True
        '
        'chkcombold_last
        '
        Me.chkcombold_last.AutoSize = True
        Me.chkcombold_last.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcombold_last.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkcombold_last.Location = New System.Drawing.Point(460, 445)
        Me.chkcombold_last.Name = "chkcombold_last"
        Me.chkcombold_last.Size = New System.Drawing.Size(59, 20)
        Me.chkcombold_last.TabIndex = 82
        Me.chkcombold_last.Text = "Bold"
        Me.chkcombold_last.UseVisualStyleBackColor = True
        '
        'txtcomfontsize_last
        '
        Me.txtcomfontsize_last.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcomfontsize_last.Location = New System.Drawing.Point(376, 442)
        Me.txtcomfontsize_last.Name = "txtcomfontsize_last"
        Me.txtcomfontsize_last.Size = New System.Drawing.Size(50, 22)
        Me.txtcomfontsize_last.TabIndex = 81
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(297, 444)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 16)
        Me.Label17.TabIndex = 80
        Me.Label17.Text = "Font Size"
        '
        'txtcomfontname_last
        '
        Me.txtcomfontname_last.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcomfontname_last.Location = New System.Drawing.Point(120, 439)
        Me.txtcomfontname_last.Name = "txtcomfontname_last"
        Me.txtcomfontname_last.Size = New System.Drawing.Size(171, 22)
        Me.txtcomfontname_last.TabIndex = 79
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(21, 441)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(83, 16)
        Me.Label18.TabIndex = 78
        Me.Label18.Text = "Font Name"
        '
        'btnBrowseFont_other
        '
        Me.btnBrowseFont_other.Location = New System.Drawing.Point(258, 508)
        Me.btnBrowseFont_other.Name = "btnBrowseFont_other"
        Me.btnBrowseFont_other.Size = New System.Drawing.Size(33, 25)
        Me.btnBrowseFont_other.TabIndex = 97
        Me.btnBrowseFont_other.Text = "..."
        Me.btnBrowseFont_other.UseVisualStyleBackColor = True
        '
        'btnColor_other
        '
        Me.btnColor_other.Location = New System.Drawing.Point(806, 508)
        Me.btnColor_other.Name = "btnColor_other"
        Me.btnColor_other.Size = New System.Drawing.Size(30, 25)
        Me.btnColor_other.TabIndex = 96
        Me.btnColor_other.Text = "..."
        Me.btnColor_other.UseVisualStyleBackColor = True
        '
        'txtcomfontcolor_other
        '
        Me.txtcomfontcolor_other.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcomfontcolor_other.Location = New System.Drawing.Point(700, 509)
        Me.txtcomfontcolor_other.Name = "txtcomfontcolor_other"
        Me.txtcomfontcolor_other.Size = New System.Drawing.Size(100, 22)
        Me.txtcomfontcolor_other.TabIndex = 95
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(615, 515)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(79, 16)
        Me.Label19.TabIndex = 94
        Me.Label19.Text = "Font Color"
        '
        'chkcomitalic_other
        '
        Me.chkcomitalic_other.AutoSize = True
        Me.chkcomitalic_other.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcomitalic_other.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkcomitalic_other.Location = New System.Drawing.Point(541, 515)
        Me.chkcomitalic_other.Name = "chkcomitalic_other"
        Me.chkcomitalic_other.Size = New System.Drawing.Size(60, 20)
        Me.chkcomitalic_other.TabIndex = 93
        Me.chkcomitalic_other.Text = "Italic"
        Me.chkcomitalic_other.UseVisualStyleBackColor = True
        '
        'chkcombold_other
        '
        Me.chkcombold_other.AutoSize = True
        Me.chkcombold_other.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcombold_other.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkcombold_other.Location = New System.Drawing.Point(460, 517)
        Me.chkcombold_other.Name = "chkcombold_other"
        Me.chkcombold_other.Size = New System.Drawing.Size(59, 20)
        Me.chkcombold_other.TabIndex = 92
        Me.chkcombold_other.Text = "Bold"
        Me.chkcombold_other.UseVisualStyleBackColor = True
        '
        'txtcomfontsize_other
        '
        Me.txtcomfontsize_other.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcomfontsize_other.Location = New System.Drawing.Point(376, 514)
        Me.txtcomfontsize_other.Name = "txtcomfontsize_other"
        Me.txtcomfontsize_other.Size = New System.Drawing.Size(50, 22)
        Me.txtcomfontsize_other.TabIndex = 91
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(297, 516)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 16)
        Me.Label20.TabIndex = 90
        Me.Label20.Text = "Font Size"
        '
        'txtcomfontname_other
        '
        Me.txtcomfontname_other.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcomfontname_other.Location = New System.Drawing.Point(120, 511)
        Me.txtcomfontname_other.Name = "txtcomfontname_other"
        Me.txtcomfontname_other.Size = New System.Drawing.Size(171, 22)
        Me.txtcomfontname_other.TabIndex = 89
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(21, 513)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(83, 16)
        Me.Label21.TabIndex = 88
        Me.Label21.Text = "Font Name"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Modern No. 20", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label22.Location = New System.Drawing.Point(420, 361)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(126, 18)
        Me.Label22.TabIndex = 98
        Me.Label22.Text = "Lab First Name"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Modern No. 20", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label23.Location = New System.Drawing.Point(420, 422)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(122, 18)
        Me.Label23.TabIndex = 99
        Me.Label23.Text = "Lab Last Name"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Modern No. 20", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label24.Location = New System.Drawing.Point(405, 493)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(170, 18)
        Me.Label24.TabIndex = 100
        Me.Label24.Text = "Address, Contact, Tag"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'com_font_factor_other
        '
        Me.com_font_factor_other.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_font_factor_other.Location = New System.Drawing.Point(938, 508)
        Me.com_font_factor_other.Name = "com_font_factor_other"
        Me.com_font_factor_other.Size = New System.Drawing.Size(100, 22)
        Me.com_font_factor_other.TabIndex = 106
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(846, 513)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(86, 16)
        Me.Label25.TabIndex = 105
        Me.Label25.Text = "Font Factor"
        '
        'com_font_factor_last
        '
        Me.com_font_factor_last.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_font_factor_last.Location = New System.Drawing.Point(938, 436)
        Me.com_font_factor_last.Name = "com_font_factor_last"
        Me.com_font_factor_last.Size = New System.Drawing.Size(100, 22)
        Me.com_font_factor_last.TabIndex = 104
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(846, 441)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(86, 16)
        Me.Label26.TabIndex = 103
        Me.Label26.Text = "Font Factor"
        '
        'com_font_factor
        '
        Me.com_font_factor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.com_font_factor.Location = New System.Drawing.Point(938, 376)
        Me.com_font_factor.Name = "com_font_factor"
        Me.com_font_factor.Size = New System.Drawing.Size(100, 22)
        Me.com_font_factor.TabIndex = 102
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(846, 381)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(86, 16)
        Me.Label27.TabIndex = 101
        Me.Label27.Text = "Font Factor"
        '
        'Company
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1056, 677)
        Me.ControlBox = False
        Me.Controls.Add(Me.com_font_factor_other)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.com_font_factor_last)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.com_font_factor)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.btnBrowseFont_other)
        Me.Controls.Add(Me.btnColor_other)
        Me.Controls.Add(Me.txtcomfontcolor_other)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.chkcomitalic_other)
        Me.Controls.Add(Me.chkcombold_other)
        Me.Controls.Add(Me.txtcomfontsize_other)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtcomfontname_other)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.btnBrowseFont_last)
        Me.Controls.Add(Me.btnColor_last)
        Me.Controls.Add(Me.txtcomfontcolor_last)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.chkcomitalic_last)
        Me.Controls.Add(Me.chkcombold_last)
        Me.Controls.Add(Me.txtcomfontsize_last)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtcomfontname_last)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtLogo2Path)
        Me.Controls.Add(Me.btnBrowseLogo2)
        Me.Controls.Add(Me.picLogo2)
        Me.Controls.Add(Me.LabelLogo2)
        Me.Controls.Add(Me.txtLogoPath)
        Me.Controls.Add(Me.btnBrowseLogo)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.LabelLogo)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.btnBrowseFont)
        Me.Controls.Add(Me.btnColor)
        Me.Controls.Add(Me.txtcomfontcolor)
        Me.Controls.Add(Me.LabelColor)
        Me.Controls.Add(Me.chkcomitalic)
        Me.Controls.Add(Me.chkcombold)
        Me.Controls.Add(Me.txtcomfontsize)
        Me.Controls.Add(Me.LabelFontSize)
        Me.Controls.Add(Me.txtcomfontname)
        Me.Controls.Add(Me.LabelFontName)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtemail)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtrptwithout)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtlastname)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtmob)
        Me.Controls.Add(Me.txtreport)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtsign)
        Me.Controls.Add(Me.txtid1)
        Me.Controls.Add(Me.txtid)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtlegal)
        Me.Controls.Add(Me.txtauth)
        Me.Controls.Add(Me.txtregd)
        Me.Controls.Add(Me.txttag)
        Me.Controls.Add(Me.txtaddress)
        Me.Controls.Add(Me.txtcontact)
        Me.Controls.Add(Me.txtproprietor)
        Me.Controls.Add(Me.Lab_Name)
        Me.Controls.Add(Me.txtname)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Company"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Company"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents UPDATEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EXITToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents Lab_Name As System.Windows.Forms.Label
    Friend WithEvents txtproprietor As System.Windows.Forms.TextBox
    Friend WithEvents txtcontact As System.Windows.Forms.TextBox
    Friend WithEvents txtaddress As System.Windows.Forms.TextBox
    Friend WithEvents txtlegal As System.Windows.Forms.TextBox
    Friend WithEvents txtauth As System.Windows.Forms.TextBox
    Friend WithEvents txtregd As System.Windows.Forms.TextBox
    Friend WithEvents txttag As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtid As System.Windows.Forms.TextBox
    Friend WithEvents txtid1 As System.Windows.Forms.TextBox
    Friend WithEvents txtsign As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtreport As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtmob As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtlastname As System.Windows.Forms.TextBox
    Friend WithEvents txtrptwithout As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtemail As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LabelFontName As System.Windows.Forms.Label
    Friend WithEvents txtcomfontname As System.Windows.Forms.TextBox
    Friend WithEvents LabelFontSize As System.Windows.Forms.Label
    Friend WithEvents txtcomfontsize As System.Windows.Forms.TextBox
    Friend WithEvents chkcombold As System.Windows.Forms.CheckBox
    Friend WithEvents chkcomitalic As System.Windows.Forms.CheckBox
    Friend WithEvents LabelColor As System.Windows.Forms.Label
    Friend WithEvents txtcomfontcolor As System.Windows.Forms.TextBox
    Friend WithEvents btnColor As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents btnBrowseFont As System.Windows.Forms.Button
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LabelLogo As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btnBrowseLogo As System.Windows.Forms.Button
    Friend WithEvents txtLogoPath As System.Windows.Forms.TextBox
    Friend WithEvents LabelLogo2 As System.Windows.Forms.Label
    Friend WithEvents picLogo2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnBrowseLogo2 As System.Windows.Forms.Button
    Friend WithEvents txtLogo2Path As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnBrowseFont_last As System.Windows.Forms.Button
    Friend WithEvents btnColor_last As System.Windows.Forms.Button
    Friend WithEvents txtcomfontcolor_last As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkcomitalic_last As System.Windows.Forms.CheckBox
    Friend WithEvents chkcombold_last As System.Windows.Forms.CheckBox
    Friend WithEvents txtcomfontsize_last As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtcomfontname_last As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnBrowseFont_other As System.Windows.Forms.Button
    Friend WithEvents btnColor_other As System.Windows.Forms.Button
    Friend WithEvents txtcomfontcolor_other As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents chkcomitalic_other As System.Windows.Forms.CheckBox
    Friend WithEvents chkcombold_other As System.Windows.Forms.CheckBox
    Friend WithEvents txtcomfontsize_other As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtcomfontname_other As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents com_font_factor_other As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents com_font_factor_last As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents com_font_factor As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
End Class
