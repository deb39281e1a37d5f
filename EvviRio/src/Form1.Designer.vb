<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.bt_smtp_server = New System.Windows.Forms.Button()
        Me.bt_recipient = New System.Windows.Forms.Button()
        Me.bt_mail_content = New System.Windows.Forms.Button()
        Me.bt_service = New System.Windows.Forms.Button()
        Me.bt_close = New System.Windows.Forms.Button()
        Me.dgv_data = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Start = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.End_time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Message = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tmr_service = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dgv_data, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt_smtp_server
        '
        Me.bt_smtp_server.Location = New System.Drawing.Point(29, 27)
        Me.bt_smtp_server.Name = "bt_smtp_server"
        Me.bt_smtp_server.Size = New System.Drawing.Size(184, 51)
        Me.bt_smtp_server.TabIndex = 1
        Me.bt_smtp_server.Text = "SMTP Server"
        Me.bt_smtp_server.UseVisualStyleBackColor = True
        '
        'bt_recipient
        '
        Me.bt_recipient.Location = New System.Drawing.Point(262, 27)
        Me.bt_recipient.Name = "bt_recipient"
        Me.bt_recipient.Size = New System.Drawing.Size(184, 51)
        Me.bt_recipient.TabIndex = 2
        Me.bt_recipient.Text = "Recipient"
        Me.bt_recipient.UseVisualStyleBackColor = True
        '
        'bt_mail_content
        '
        Me.bt_mail_content.Location = New System.Drawing.Point(501, 27)
        Me.bt_mail_content.Name = "bt_mail_content"
        Me.bt_mail_content.Size = New System.Drawing.Size(184, 51)
        Me.bt_mail_content.TabIndex = 3
        Me.bt_mail_content.Text = "Mail Content"
        Me.bt_mail_content.UseVisualStyleBackColor = True
        '
        'bt_service
        '
        Me.bt_service.Location = New System.Drawing.Point(740, 27)
        Me.bt_service.Name = "bt_service"
        Me.bt_service.Size = New System.Drawing.Size(184, 51)
        Me.bt_service.TabIndex = 4
        Me.bt_service.Text = "Service"
        Me.bt_service.UseVisualStyleBackColor = True
        '
        'bt_close
        '
        Me.bt_close.Location = New System.Drawing.Point(367, 462)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(184, 51)
        Me.bt_close.TabIndex = 5
        Me.bt_close.Text = "Close"
        Me.bt_close.UseVisualStyleBackColor = True
        '
        'dgv_data
        '
        Me.dgv_data.AllowUserToAddRows = False
        Me.dgv_data.AllowUserToDeleteRows = False
        Me.dgv_data.AllowUserToResizeRows = False
        Me.dgv_data.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv_data.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgv_data.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv_data.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_data.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_data.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_data.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Start, Me.Status, Me.End_time, Me.Mail, Me.Message})
        Me.dgv_data.Location = New System.Drawing.Point(1, 122)
        Me.dgv_data.Name = "dgv_data"
        Me.dgv_data.ReadOnly = True
        Me.dgv_data.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_data.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_data.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.SteelBlue
        Me.dgv_data.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_data.RowTemplate.Height = 24
        Me.dgv_data.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_data.Size = New System.Drawing.Size(954, 311)
        Me.dgv_data.TabIndex = 0
        '
        'ID
        '
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'Start
        '
        Me.Start.HeaderText = "Start"
        Me.Start.Name = "Start"
        Me.Start.ReadOnly = True
        '
        'Status
        '
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        '
        'End_time
        '
        Me.End_time.HeaderText = "End"
        Me.End_time.Name = "End_time"
        Me.End_time.ReadOnly = True
        '
        'Mail
        '
        Me.Mail.HeaderText = "Mail"
        Me.Mail.Name = "Mail"
        Me.Mail.ReadOnly = True
        '
        'Message
        '
        Me.Message.HeaderText = "Message"
        Me.Message.Name = "Message"
        Me.Message.ReadOnly = True
        Me.Message.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(952, 525)
        Me.Controls.Add(Me.dgv_data)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.bt_service)
        Me.Controls.Add(Me.bt_mail_content)
        Me.Controls.Add(Me.bt_recipient)
        Me.Controls.Add(Me.bt_smtp_server)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(970, 572)
        Me.Name = "Form1"
        Me.Text = "Chefs Backup Notification - Version 1.3"
        CType(Me.dgv_data, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents bt_smtp_server As Button
    Friend WithEvents bt_recipient As Button
    Friend WithEvents bt_mail_content As Button
    Friend WithEvents bt_service As Button
    Friend WithEvents bt_close As Button
    Friend WithEvents dgv_data As DataGridView
    Friend WithEvents tmr_service As Timer
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents Start As DataGridViewTextBoxColumn
    Friend WithEvents Status As DataGridViewTextBoxColumn
    Friend WithEvents End_time As DataGridViewTextBoxColumn
    Friend WithEvents Mail As DataGridViewTextBoxColumn
    Friend WithEvents Message As DataGridViewTextBoxColumn
End Class
