<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.txtinput = New System.Windows.Forms.TextBox()
        Me.btnencrypt = New System.Windows.Forms.Button()
        Me.txtencrypt = New System.Windows.Forms.TextBox()
        Me.txtdecrypt = New System.Windows.Forms.TextBox()
        Me.btndecrypt = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtinput
        '
        Me.txtinput.Location = New System.Drawing.Point(145, 82)
        Me.txtinput.Name = "txtinput"
        Me.txtinput.Size = New System.Drawing.Size(100, 20)
        Me.txtinput.TabIndex = 0
        '
        'btnencrypt
        '
        Me.btnencrypt.Location = New System.Drawing.Point(271, 232)
        Me.btnencrypt.Name = "btnencrypt"
        Me.btnencrypt.Size = New System.Drawing.Size(75, 23)
        Me.btnencrypt.TabIndex = 1
        Me.btnencrypt.Text = "Encrypt"
        Me.btnencrypt.UseVisualStyleBackColor = True
        '
        'txtencrypt
        '
        Me.txtencrypt.Location = New System.Drawing.Point(271, 82)
        Me.txtencrypt.Name = "txtencrypt"
        Me.txtencrypt.Size = New System.Drawing.Size(100, 20)
        Me.txtencrypt.TabIndex = 2
        '
        'txtdecrypt
        '
        Me.txtdecrypt.Location = New System.Drawing.Point(399, 82)
        Me.txtdecrypt.Name = "txtdecrypt"
        Me.txtdecrypt.Size = New System.Drawing.Size(100, 20)
        Me.txtdecrypt.TabIndex = 3
        '
        'btndecrypt
        '
        Me.btndecrypt.Location = New System.Drawing.Point(385, 232)
        Me.btndecrypt.Name = "btndecrypt"
        Me.btndecrypt.Size = New System.Drawing.Size(75, 23)
        Me.btndecrypt.TabIndex = 4
        Me.btndecrypt.Text = "Decrypt"
        Me.btndecrypt.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 385)
        Me.Controls.Add(Me.btndecrypt)
        Me.Controls.Add(Me.txtdecrypt)
        Me.Controls.Add(Me.txtencrypt)
        Me.Controls.Add(Me.btnencrypt)
        Me.Controls.Add(Me.txtinput)
        Me.Name = "Form2"
        Me.Text = "Form2"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtinput As TextBox
    Friend WithEvents btnencrypt As Button
    Friend WithEvents txtencrypt As TextBox
    Friend WithEvents txtdecrypt As TextBox
    Friend WithEvents btndecrypt As Button
End Class
