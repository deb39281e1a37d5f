<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ServiceControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ServiceControl))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LB_Status = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BT_StartService = New System.Windows.Forms.Button()
        Me.BT_RestartService = New System.Windows.Forms.Button()
        Me.BT_StopService = New System.Windows.Forms.Button()
        Me.bt_close = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(320, 36)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Service Control"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(320, 36)
        Me.Label2.TabIndex = 4
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(320, 36)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Status"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LB_Status
        '
        Me.LB_Status.Dock = System.Windows.Forms.DockStyle.Top
        Me.LB_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB_Status.ForeColor = System.Drawing.Color.White
        Me.LB_Status.Location = New System.Drawing.Point(0, 108)
        Me.LB_Status.Name = "LB_Status"
        Me.LB_Status.Size = New System.Drawing.Size(320, 36)
        Me.LB_Status.TabIndex = 6
        Me.LB_Status.Text = "Service is Running"
        Me.LB_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(0, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(320, 36)
        Me.Label4.TabIndex = 7
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(0, 180)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(320, 36)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Actions"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BT_StartService
        '
        Me.BT_StartService.BackColor = System.Drawing.Color.Gainsboro
        Me.BT_StartService.Dock = System.Windows.Forms.DockStyle.Top
        Me.BT_StartService.Location = New System.Drawing.Point(0, 216)
        Me.BT_StartService.Margin = New System.Windows.Forms.Padding(0)
        Me.BT_StartService.Name = "BT_StartService"
        Me.BT_StartService.Size = New System.Drawing.Size(320, 44)
        Me.BT_StartService.TabIndex = 9
        Me.BT_StartService.Text = "Start Service"
        Me.BT_StartService.UseVisualStyleBackColor = False
        '
        'BT_RestartService
        '
        Me.BT_RestartService.BackColor = System.Drawing.Color.Gainsboro
        Me.BT_RestartService.Dock = System.Windows.Forms.DockStyle.Top
        Me.BT_RestartService.Location = New System.Drawing.Point(0, 260)
        Me.BT_RestartService.Margin = New System.Windows.Forms.Padding(0)
        Me.BT_RestartService.Name = "BT_RestartService"
        Me.BT_RestartService.Size = New System.Drawing.Size(320, 44)
        Me.BT_RestartService.TabIndex = 10
        Me.BT_RestartService.Text = "Restart Service"
        Me.BT_RestartService.UseVisualStyleBackColor = False
        '
        'BT_StopService
        '
        Me.BT_StopService.BackColor = System.Drawing.Color.Gainsboro
        Me.BT_StopService.Dock = System.Windows.Forms.DockStyle.Top
        Me.BT_StopService.Location = New System.Drawing.Point(0, 304)
        Me.BT_StopService.Margin = New System.Windows.Forms.Padding(0)
        Me.BT_StopService.Name = "BT_StopService"
        Me.BT_StopService.Size = New System.Drawing.Size(320, 44)
        Me.BT_StopService.TabIndex = 11
        Me.BT_StopService.Text = "Stop Service"
        Me.BT_StopService.UseVisualStyleBackColor = False
        '
        'bt_close
        '
        Me.bt_close.BackColor = System.Drawing.Color.Gainsboro
        Me.bt_close.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bt_close.Location = New System.Drawing.Point(0, 397)
        Me.bt_close.Margin = New System.Windows.Forms.Padding(0)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(320, 44)
        Me.bt_close.TabIndex = 12
        Me.bt_close.Text = "Close"
        Me.bt_close.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        '
        'ServiceControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(320, 441)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.BT_StopService)
        Me.Controls.Add(Me.BT_RestartService)
        Me.Controls.Add(Me.BT_StartService)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LB_Status)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ServiceControl"
        Me.Text = "Service Control"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents LB_Status As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents BT_StartService As Button
    Friend WithEvents BT_RestartService As Button
    Friend WithEvents BT_StopService As Button
    Friend WithEvents bt_close As Button
    Friend WithEvents Timer1 As Timer
End Class
