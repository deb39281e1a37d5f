<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MailContent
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MailContent))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TB_Betreff_OK = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TB_Body_OK = New System.Windows.Forms.TextBox()
        Me.BT_Test_Success = New System.Windows.Forms.Button()
        Me.BT_Test_Failed = New System.Windows.Forms.Button()
        Me.TB_Body_Fehler = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TB_Betreff_Fehler = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.bt_save = New System.Windows.Forms.Button()
        Me.bt_close = New System.Windows.Forms.Button()
        Me.BT_Show_Parameters = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(582, 36)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Details"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(12, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(542, 28)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Backup Successful"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(12, 369)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(542, 28)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Backup Failed"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(12, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(542, 28)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Subject"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TB_Betreff_OK
        '
        Me.TB_Betreff_OK.Location = New System.Drawing.Point(12, 128)
        Me.TB_Betreff_OK.Name = "TB_Betreff_OK"
        Me.TB_Betreff_OK.Size = New System.Drawing.Size(558, 22)
        Me.TB_Betreff_OK.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(12, 164)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(542, 28)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Body"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TB_Body_OK
        '
        Me.TB_Body_OK.Location = New System.Drawing.Point(12, 195)
        Me.TB_Body_OK.Multiline = True
        Me.TB_Body_OK.Name = "TB_Body_OK"
        Me.TB_Body_OK.Size = New System.Drawing.Size(558, 113)
        Me.TB_Body_OK.TabIndex = 7
        '
        'BT_Test_Success
        '
        Me.BT_Test_Success.Location = New System.Drawing.Point(182, 314)
        Me.BT_Test_Success.Name = "BT_Test_Success"
        Me.BT_Test_Success.Size = New System.Drawing.Size(200, 30)
        Me.BT_Test_Success.TabIndex = 8
        Me.BT_Test_Success.Text = "Send Testmail"
        Me.BT_Test_Success.UseVisualStyleBackColor = True
        '
        'BT_Test_Failed
        '
        Me.BT_Test_Failed.Location = New System.Drawing.Point(182, 614)
        Me.BT_Test_Failed.Name = "BT_Test_Failed"
        Me.BT_Test_Failed.Size = New System.Drawing.Size(200, 30)
        Me.BT_Test_Failed.TabIndex = 13
        Me.BT_Test_Failed.Text = "Send Testmail"
        Me.BT_Test_Failed.UseVisualStyleBackColor = True
        '
        'TB_Body_Fehler
        '
        Me.TB_Body_Fehler.Location = New System.Drawing.Point(12, 495)
        Me.TB_Body_Fehler.Multiline = True
        Me.TB_Body_Fehler.Name = "TB_Body_Fehler"
        Me.TB_Body_Fehler.Size = New System.Drawing.Size(558, 113)
        Me.TB_Body_Fehler.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(12, 464)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(542, 28)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Body"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TB_Betreff_Fehler
        '
        Me.TB_Betreff_Fehler.Location = New System.Drawing.Point(12, 439)
        Me.TB_Betreff_Fehler.Name = "TB_Betreff_Fehler"
        Me.TB_Betreff_Fehler.Size = New System.Drawing.Size(558, 22)
        Me.TB_Betreff_Fehler.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(12, 408)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(542, 28)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Subject"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt_save
        '
        Me.bt_save.Location = New System.Drawing.Point(12, 697)
        Me.bt_save.Name = "bt_save"
        Me.bt_save.Size = New System.Drawing.Size(200, 30)
        Me.bt_save.TabIndex = 14
        Me.bt_save.Text = "Save"
        Me.bt_save.UseVisualStyleBackColor = True
        '
        'bt_close
        '
        Me.bt_close.Location = New System.Drawing.Point(370, 697)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(200, 30)
        Me.bt_close.TabIndex = 15
        Me.bt_close.Text = "Close"
        Me.bt_close.UseVisualStyleBackColor = True
        '
        'BT_Show_Parameters
        '
        Me.BT_Show_Parameters.Location = New System.Drawing.Point(182, 661)
        Me.BT_Show_Parameters.Name = "BT_Show_Parameters"
        Me.BT_Show_Parameters.Size = New System.Drawing.Size(200, 30)
        Me.BT_Show_Parameters.TabIndex = 16
        Me.BT_Show_Parameters.Text = "Show all Parameters"
        Me.BT_Show_Parameters.UseVisualStyleBackColor = True
        '
        'MailContent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(582, 739)
        Me.Controls.Add(Me.BT_Show_Parameters)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.bt_save)
        Me.Controls.Add(Me.BT_Test_Failed)
        Me.Controls.Add(Me.TB_Body_Fehler)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TB_Betreff_Fehler)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.BT_Test_Success)
        Me.Controls.Add(Me.TB_Body_OK)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TB_Betreff_OK)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(600, 786)
        Me.MinimumSize = New System.Drawing.Size(600, 786)
        Me.Name = "MailContent"
        Me.Text = "MailContent"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TB_Betreff_OK As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TB_Body_OK As TextBox
    Friend WithEvents BT_Test_Success As Button
    Friend WithEvents BT_Test_Failed As Button
    Friend WithEvents TB_Body_Fehler As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TB_Betreff_Fehler As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents bt_save As Button
    Friend WithEvents bt_close As Button
    Friend WithEvents BT_Show_Parameters As Button
End Class
