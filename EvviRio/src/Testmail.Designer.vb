<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Testmail
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Testmail))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tb_mail = New System.Windows.Forms.TextBox()
        Me.bt_send = New System.Windows.Forms.Button()
        Me.bt_close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(333, 36)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Testmail"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tb_mail
        '
        Me.tb_mail.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_mail.ForeColor = System.Drawing.Color.DimGray
        Me.tb_mail.Location = New System.Drawing.Point(27, 55)
        Me.tb_mail.Name = "tb_mail"
        Me.tb_mail.Size = New System.Drawing.Size(278, 27)
        Me.tb_mail.TabIndex = 2
        Me.tb_mail.Text = "mail@domain.com"
        Me.tb_mail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'bt_send
        '
        Me.bt_send.Location = New System.Drawing.Point(78, 113)
        Me.bt_send.Name = "bt_send"
        Me.bt_send.Size = New System.Drawing.Size(176, 42)
        Me.bt_send.TabIndex = 3
        Me.bt_send.Text = "Send Mail"
        Me.bt_send.UseVisualStyleBackColor = True
        '
        'bt_close
        '
        Me.bt_close.Location = New System.Drawing.Point(78, 205)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(176, 42)
        Me.bt_close.TabIndex = 4
        Me.bt_close.Text = "Close"
        Me.bt_close.UseVisualStyleBackColor = True
        '
        'Testmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(333, 262)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.bt_send)
        Me.Controls.Add(Me.tb_mail)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(351, 309)
        Me.MinimumSize = New System.Drawing.Size(351, 309)
        Me.Name = "Testmail"
        Me.Text = "Testmail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents tb_mail As TextBox
    Friend WithEvents bt_send As Button
    Friend WithEvents bt_close As Button
End Class
