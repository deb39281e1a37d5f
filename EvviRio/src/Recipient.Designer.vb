<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Recipient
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Recipient))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXB_Mail = New System.Windows.Forms.TextBox()
        Me.BT_Add = New System.Windows.Forms.Button()
        Me.DGV_Mail_Addresses = New System.Windows.Forms.DataGridView()
        Me.BT_Delete = New System.Windows.Forms.Button()
        Me.bt_close = New System.Windows.Forms.Button()
        Me.Mailto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGV_Mail_Addresses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(332, 36)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Testmail"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(109, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 17)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Add Mail Adress"
        '
        'TXB_Mail
        '
        Me.TXB_Mail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXB_Mail.ForeColor = System.Drawing.Color.DimGray
        Me.TXB_Mail.Location = New System.Drawing.Point(12, 103)
        Me.TXB_Mail.Name = "TXB_Mail"
        Me.TXB_Mail.Size = New System.Drawing.Size(308, 22)
        Me.TXB_Mail.TabIndex = 16
        Me.TXB_Mail.Text = "mail@domain.com"
        Me.TXB_Mail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BT_Add
        '
        Me.BT_Add.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BT_Add.Location = New System.Drawing.Point(12, 131)
        Me.BT_Add.Name = "BT_Add"
        Me.BT_Add.Size = New System.Drawing.Size(308, 36)
        Me.BT_Add.TabIndex = 17
        Me.BT_Add.Text = "Add"
        Me.BT_Add.UseVisualStyleBackColor = True
        '
        'DGV_Mail_Addresses
        '
        Me.DGV_Mail_Addresses.AllowUserToAddRows = False
        Me.DGV_Mail_Addresses.AllowUserToDeleteRows = False
        Me.DGV_Mail_Addresses.AllowUserToResizeColumns = False
        Me.DGV_Mail_Addresses.AllowUserToResizeRows = False
        Me.DGV_Mail_Addresses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Mail_Addresses.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV_Mail_Addresses.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Mail_Addresses.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_Mail_Addresses.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Mail_Addresses.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Mailto})
        Me.DGV_Mail_Addresses.Location = New System.Drawing.Point(12, 214)
        Me.DGV_Mail_Addresses.Name = "DGV_Mail_Addresses"
        Me.DGV_Mail_Addresses.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Mail_Addresses.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_Mail_Addresses.RowHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.SteelBlue
        Me.DGV_Mail_Addresses.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_Mail_Addresses.RowTemplate.Height = 24
        Me.DGV_Mail_Addresses.Size = New System.Drawing.Size(307, 139)
        Me.DGV_Mail_Addresses.TabIndex = 18
        '
        'BT_Delete
        '
        Me.BT_Delete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BT_Delete.Location = New System.Drawing.Point(12, 359)
        Me.BT_Delete.Name = "BT_Delete"
        Me.BT_Delete.Size = New System.Drawing.Size(308, 36)
        Me.BT_Delete.TabIndex = 19
        Me.BT_Delete.Text = "Remove"
        Me.BT_Delete.UseVisualStyleBackColor = True
        '
        'bt_close
        '
        Me.bt_close.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_close.Location = New System.Drawing.Point(12, 421)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(308, 36)
        Me.bt_close.TabIndex = 20
        Me.bt_close.Text = "Close"
        Me.bt_close.UseVisualStyleBackColor = True
        '
        'Mailto
        '
        Me.Mailto.HeaderText = "Mail to"
        Me.Mailto.Name = "Mailto"
        Me.Mailto.ReadOnly = True
        '
        'Recipient
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(332, 469)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.BT_Delete)
        Me.Controls.Add(Me.DGV_Mail_Addresses)
        Me.Controls.Add(Me.BT_Add)
        Me.Controls.Add(Me.TXB_Mail)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Recipient"
        Me.Text = "Recipient"
        CType(Me.DGV_Mail_Addresses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TXB_Mail As TextBox
    Friend WithEvents BT_Add As Button
    Friend WithEvents DGV_Mail_Addresses As DataGridView
    Friend WithEvents BT_Delete As Button
    Friend WithEvents bt_close As Button
    Friend WithEvents Mailto As DataGridViewTextBoxColumn
End Class
