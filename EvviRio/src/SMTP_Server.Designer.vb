<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SMTP_Server
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SMTP_Server))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXB_FromName = New System.Windows.Forms.TextBox()
        Me.TXB_FromMail = New System.Windows.Forms.TextBox()
        Me.TXB_SMTPServer = New System.Windows.Forms.TextBox()
        Me.TXB_Username = New System.Windows.Forms.TextBox()
        Me.TXB_Password = New System.Windows.Forms.TextBox()
        Me.TXB_Port = New System.Windows.Forms.TextBox()
        Me.CB_SSL = New System.Windows.Forms.CheckBox()
        Me.CB_TLS = New System.Windows.Forms.ComboBox()
        Me.bt_send = New System.Windows.Forms.Button()
        Me.bt_save = New System.Windows.Forms.Button()
        Me.bt_close = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(443, 36)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "SMTP Server Settings"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXB_FromName
        '
        Me.TXB_FromName.Location = New System.Drawing.Point(101, 75)
        Me.TXB_FromName.Name = "TXB_FromName"
        Me.TXB_FromName.Size = New System.Drawing.Size(269, 22)
        Me.TXB_FromName.TabIndex = 3
        '
        'TXB_FromMail
        '
        Me.TXB_FromMail.Location = New System.Drawing.Point(101, 103)
        Me.TXB_FromMail.Name = "TXB_FromMail"
        Me.TXB_FromMail.Size = New System.Drawing.Size(269, 22)
        Me.TXB_FromMail.TabIndex = 4
        '
        'TXB_SMTPServer
        '
        Me.TXB_SMTPServer.Location = New System.Drawing.Point(101, 131)
        Me.TXB_SMTPServer.Name = "TXB_SMTPServer"
        Me.TXB_SMTPServer.Size = New System.Drawing.Size(269, 22)
        Me.TXB_SMTPServer.TabIndex = 5
        '
        'TXB_Username
        '
        Me.TXB_Username.Location = New System.Drawing.Point(101, 159)
        Me.TXB_Username.Name = "TXB_Username"
        Me.TXB_Username.Size = New System.Drawing.Size(269, 22)
        Me.TXB_Username.TabIndex = 6
        '
        'TXB_Password
        '
        Me.TXB_Password.Location = New System.Drawing.Point(101, 187)
        Me.TXB_Password.Name = "TXB_Password"
        Me.TXB_Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TXB_Password.Size = New System.Drawing.Size(269, 22)
        Me.TXB_Password.TabIndex = 7
        '
        'TXB_Port
        '
        Me.TXB_Port.Location = New System.Drawing.Point(101, 215)
        Me.TXB_Port.Name = "TXB_Port"
        Me.TXB_Port.Size = New System.Drawing.Size(90, 22)
        Me.TXB_Port.TabIndex = 8
        '
        'CB_SSL
        '
        Me.CB_SSL.AutoSize = True
        Me.CB_SSL.BackColor = System.Drawing.Color.Transparent
        Me.CB_SSL.ForeColor = System.Drawing.Color.White
        Me.CB_SSL.Location = New System.Drawing.Point(100, 256)
        Me.CB_SSL.Name = "CB_SSL"
        Me.CB_SSL.Size = New System.Drawing.Size(86, 21)
        Me.CB_SSL.TabIndex = 9
        Me.CB_SSL.Text = "TLS/SSL"
        Me.CB_SSL.UseVisualStyleBackColor = False
        '
        'CB_TLS
        '
        Me.CB_TLS.FormattingEnabled = True
        Me.CB_TLS.Items.AddRange(New Object() {"TLS 1.0", "TLS 1.1", "TLS 1.2"})
        Me.CB_TLS.Location = New System.Drawing.Point(244, 255)
        Me.CB_TLS.Name = "CB_TLS"
        Me.CB_TLS.Size = New System.Drawing.Size(125, 24)
        Me.CB_TLS.TabIndex = 10
        '
        'bt_send
        '
        Me.bt_send.Location = New System.Drawing.Point(96, 297)
        Me.bt_send.Name = "bt_send"
        Me.bt_send.Size = New System.Drawing.Size(272, 35)
        Me.bt_send.TabIndex = 11
        Me.bt_send.Text = "Send Test Mail"
        Me.bt_send.UseVisualStyleBackColor = True
        '
        'bt_save
        '
        Me.bt_save.Location = New System.Drawing.Point(96, 347)
        Me.bt_save.Name = "bt_save"
        Me.bt_save.Size = New System.Drawing.Size(95, 35)
        Me.bt_save.TabIndex = 12
        Me.bt_save.Text = "Save"
        Me.bt_save.UseVisualStyleBackColor = True
        '
        'bt_close
        '
        Me.bt_close.Location = New System.Drawing.Point(273, 347)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(95, 35)
        Me.bt_close.TabIndex = 13
        Me.bt_close.Text = "Close"
        Me.bt_close.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(12, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 17)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "From Name:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(8, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 17)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "From E-Mail:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(-1, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 17)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "SMTP Server:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(20, 162)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 17)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Username:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(22, 190)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 17)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Password:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(57, 218)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 17)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Port:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(30, 258)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 17)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "TLS/SSL"
        '
        'SMTP_Server
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(443, 394)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.bt_save)
        Me.Controls.Add(Me.bt_send)
        Me.Controls.Add(Me.CB_TLS)
        Me.Controls.Add(Me.CB_SSL)
        Me.Controls.Add(Me.TXB_Port)
        Me.Controls.Add(Me.TXB_Password)
        Me.Controls.Add(Me.TXB_Username)
        Me.Controls.Add(Me.TXB_SMTPServer)
        Me.Controls.Add(Me.TXB_FromMail)
        Me.Controls.Add(Me.TXB_FromName)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(461, 441)
        Me.MinimumSize = New System.Drawing.Size(461, 441)
        Me.Name = "SMTP_Server"
        Me.Text = "SMTP Server Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents TXB_FromName As TextBox
    Friend WithEvents TXB_FromMail As TextBox
    Friend WithEvents TXB_SMTPServer As TextBox
    Friend WithEvents TXB_Username As TextBox
    Friend WithEvents TXB_Password As TextBox
    Friend WithEvents TXB_Port As TextBox
    Friend WithEvents CB_SSL As CheckBox
    Friend WithEvents CB_TLS As ComboBox
    Friend WithEvents bt_send As Button
    Friend WithEvents bt_save As Button
    Friend WithEvents bt_close As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
End Class
