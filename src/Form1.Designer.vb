<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtcompany = New System.Windows.Forms.Label()
        Me.txthdid = New System.Windows.Forms.Label()
        Me.txtsrno = New System.Windows.Forms.Label()
        Me.txtpkey = New System.Windows.Forms.Label()
        Me.txtexpdate = New System.Windows.Forms.Label()
        Me.txtstartdate = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(674, 297)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(172, 29)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtcompany
        '
        Me.txtcompany.AutoSize = True
        Me.txtcompany.Location = New System.Drawing.Point(383, 45)
        Me.txtcompany.Name = "txtcompany"
        Me.txtcompany.Size = New System.Drawing.Size(50, 13)
        Me.txtcompany.TabIndex = 1
        Me.txtcompany.Text = "company"
        '
        'txthdid
        '
        Me.txthdid.AutoSize = True
        Me.txthdid.Location = New System.Drawing.Point(383, 72)
        Me.txthdid.Name = "txthdid"
        Me.txthdid.Size = New System.Drawing.Size(27, 13)
        Me.txthdid.TabIndex = 2
        Me.txthdid.Text = "hdid"
        '
        'txtsrno
        '
        Me.txtsrno.AutoSize = True
        Me.txtsrno.Location = New System.Drawing.Point(383, 110)
        Me.txtsrno.Name = "txtsrno"
        Me.txtsrno.Size = New System.Drawing.Size(27, 13)
        Me.txtsrno.TabIndex = 3
        Me.txtsrno.Text = "srno"
        '
        'txtpkey
        '
        Me.txtpkey.AutoSize = True
        Me.txtpkey.Location = New System.Drawing.Point(383, 144)
        Me.txtpkey.Name = "txtpkey"
        Me.txtpkey.Size = New System.Drawing.Size(65, 13)
        Me.txtpkey.TabIndex = 4
        Me.txtpkey.Text = "Product Key"
        '
        'txtexpdate
        '
        Me.txtexpdate.AutoSize = True
        Me.txtexpdate.Location = New System.Drawing.Point(383, 173)
        Me.txtexpdate.Name = "txtexpdate"
        Me.txtexpdate.Size = New System.Drawing.Size(59, 13)
        Me.txtexpdate.TabIndex = 5
        Me.txtexpdate.Text = "expire date"
        '
        'txtstartdate
        '
        Me.txtstartdate.AutoSize = True
        Me.txtstartdate.Location = New System.Drawing.Point(383, 206)
        Me.txtstartdate.Name = "txtstartdate"
        Me.txtstartdate.Size = New System.Drawing.Size(53, 13)
        Me.txtstartdate.TabIndex = 6
        Me.txtstartdate.Text = "Start date"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 356)
        Me.Controls.Add(Me.txtstartdate)
        Me.Controls.Add(Me.txtexpdate)
        Me.Controls.Add(Me.txtpkey)
        Me.Controls.Add(Me.txtsrno)
        Me.Controls.Add(Me.txthdid)
        Me.Controls.Add(Me.txtcompany)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button1 As Button
    Friend WithEvents txtcompany As Label
    Friend WithEvents txthdid As Label
    Friend WithEvents txtsrno As Label
    Friend WithEvents txtpkey As Label
    Friend WithEvents txtexpdate As Label
    Friend WithEvents txtstartdate As Label
End Class
