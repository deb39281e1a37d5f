<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Parameter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Parameter))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt_close = New System.Windows.Forms.Button()
        Me.DGV_Parameters = New System.Windows.Forms.DataGridView()
        Me.Variable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGV_Parameters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(532, 36)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Testmail"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt_close
        '
        Me.bt_close.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bt_close.Location = New System.Drawing.Point(0, 259)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(532, 44)
        Me.bt_close.TabIndex = 3
        Me.bt_close.Text = "Close"
        Me.bt_close.UseVisualStyleBackColor = True
        '
        'DGV_Parameters
        '
        Me.DGV_Parameters.AllowUserToAddRows = False
        Me.DGV_Parameters.AllowUserToDeleteRows = False
        Me.DGV_Parameters.AllowUserToResizeRows = False
        Me.DGV_Parameters.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Parameters.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV_Parameters.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Parameters.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Variable, Me.Description})
        Me.DGV_Parameters.Location = New System.Drawing.Point(0, 61)
        Me.DGV_Parameters.Name = "DGV_Parameters"
        Me.DGV_Parameters.ReadOnly = True
        Me.DGV_Parameters.RowHeadersVisible = False
        Me.DGV_Parameters.RowTemplate.Height = 24
        Me.DGV_Parameters.Size = New System.Drawing.Size(532, 176)
        Me.DGV_Parameters.TabIndex = 4
        '
        'Variable
        '
        Me.Variable.HeaderText = "Variable"
        Me.Variable.Name = "Variable"
        Me.Variable.ReadOnly = True
        '
        'Description
        '
        Me.Description.HeaderText = "Description"
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        '
        'Parameter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(532, 303)
        Me.Controls.Add(Me.DGV_Parameters)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Parameter"
        Me.Text = "Parameter"
        CType(Me.DGV_Parameters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents bt_close As Button
    Friend WithEvents DGV_Parameters As DataGridView
    Friend WithEvents Variable As DataGridViewTextBoxColumn
    Friend WithEvents Description As DataGridViewTextBoxColumn
End Class
