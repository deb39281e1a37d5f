<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Details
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Details))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb_start = New System.Windows.Forms.TextBox()
        Me.tb_end = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tb_status = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tb_details = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.bt_close = New System.Windows.Forms.Button()
        Me.bt_testmail = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(382, 36)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Details"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(12, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Backup Start"
        '
        'tb_start
        '
        Me.tb_start.Location = New System.Drawing.Point(10, 90)
        Me.tb_start.Name = "tb_start"
        Me.tb_start.Size = New System.Drawing.Size(355, 22)
        Me.tb_start.TabIndex = 2
        '
        'tb_end
        '
        Me.tb_end.Location = New System.Drawing.Point(9, 145)
        Me.tb_end.Name = "tb_end"
        Me.tb_end.Size = New System.Drawing.Size(355, 22)
        Me.tb_end.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(12, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 17)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Backup End"
        '
        'tb_status
        '
        Me.tb_status.Location = New System.Drawing.Point(10, 201)
        Me.tb_status.Name = "tb_status"
        Me.tb_status.Size = New System.Drawing.Size(355, 22)
        Me.tb_status.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(13, 181)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Backup Status"
        '
        'tb_details
        '
        Me.tb_details.Location = New System.Drawing.Point(9, 258)
        Me.tb_details.Multiline = True
        Me.tb_details.Name = "tb_details"
        Me.tb_details.Size = New System.Drawing.Size(355, 94)
        Me.tb_details.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(12, 238)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 17)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Details"
        '
        'bt_close
        '
        Me.bt_close.Location = New System.Drawing.Point(117, 439)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(146, 41)
        Me.bt_close.TabIndex = 10
        Me.bt_close.Text = "Close"
        Me.bt_close.UseVisualStyleBackColor = True
        '
        'bt_testmail
        '
        Me.bt_testmail.Location = New System.Drawing.Point(10, 358)
        Me.bt_testmail.Name = "bt_testmail"
        Me.bt_testmail.Size = New System.Drawing.Size(354, 41)
        Me.bt_testmail.TabIndex = 11
        Me.bt_testmail.Text = "Testmail"
        Me.bt_testmail.UseVisualStyleBackColor = True
        '
        'Details
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(382, 492)
        Me.Controls.Add(Me.bt_testmail)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.tb_details)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tb_status)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tb_end)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tb_start)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(400, 539)
        Me.MinimumSize = New System.Drawing.Size(400, 539)
        Me.Name = "Details"
        Me.Text = "Deatils"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents tb_start As TextBox
    Friend WithEvents tb_end As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tb_status As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents tb_details As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents bt_close As Button
    Friend WithEvents bt_testmail As Button
End Class
