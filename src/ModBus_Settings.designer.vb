<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModBus_Settings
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.cancelBtn_mbConfig = New System.Windows.Forms.Button()
        Me.sendBtn_mbConfig = New System.Windows.Forms.Button()
        Me.mbAddress_Text = New System.Windows.Forms.TextBox()
        Me.baudRateGrp = New System.Windows.Forms.GroupBox()
        Me.baud115200 = New System.Windows.Forms.RadioButton()
        Me.baud57600 = New System.Windows.Forms.RadioButton()
        Me.baud38400 = New System.Windows.Forms.RadioButton()
        Me.baud19200 = New System.Windows.Forms.RadioButton()
        Me.baud9600 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.baudRateGrp.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ModBus Address:"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.70068!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.29932!))
        Me.TableLayoutPanel1.Controls.Add(Me.cancelBtn_mbConfig, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.sendBtn_mbConfig, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(57, 177)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(147, 27)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'cancelBtn_mbConfig
        '
        Me.cancelBtn_mbConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cancelBtn_mbConfig.Location = New System.Drawing.Point(78, 3)
        Me.cancelBtn_mbConfig.Name = "cancelBtn_mbConfig"
        Me.cancelBtn_mbConfig.Size = New System.Drawing.Size(66, 21)
        Me.cancelBtn_mbConfig.TabIndex = 8
        Me.cancelBtn_mbConfig.Text = "Cancel"
        Me.cancelBtn_mbConfig.UseVisualStyleBackColor = True
        '
        'sendBtn_mbConfig
        '
        Me.sendBtn_mbConfig.Location = New System.Drawing.Point(3, 3)
        Me.sendBtn_mbConfig.Name = "sendBtn_mbConfig"
        Me.sendBtn_mbConfig.Size = New System.Drawing.Size(69, 21)
        Me.sendBtn_mbConfig.TabIndex = 0
        Me.sendBtn_mbConfig.Text = "Send"
        Me.sendBtn_mbConfig.UseVisualStyleBackColor = True
        '
        'mbAddress_Text
        '
        Me.mbAddress_Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mbAddress_Text.Location = New System.Drawing.Point(137, 6)
        Me.mbAddress_Text.Name = "mbAddress_Text"
        Me.mbAddress_Text.Size = New System.Drawing.Size(59, 23)
        Me.mbAddress_Text.TabIndex = 1
        Me.mbAddress_Text.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'baudRateGrp
        '
        Me.baudRateGrp.Controls.Add(Me.baud115200)
        Me.baudRateGrp.Controls.Add(Me.baud57600)
        Me.baudRateGrp.Controls.Add(Me.baud38400)
        Me.baudRateGrp.Controls.Add(Me.baud19200)
        Me.baudRateGrp.Controls.Add(Me.baud9600)
        Me.baudRateGrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.baudRateGrp.Location = New System.Drawing.Point(57, 35)
        Me.baudRateGrp.Name = "baudRateGrp"
        Me.baudRateGrp.Size = New System.Drawing.Size(98, 135)
        Me.baudRateGrp.TabIndex = 4
        Me.baudRateGrp.TabStop = False
        Me.baudRateGrp.Text = "Baud Rate"
        '
        'baud115200
        '
        Me.baud115200.AutoSize = True
        Me.baud115200.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.baud115200.Location = New System.Drawing.Point(6, 111)
        Me.baud115200.Name = "baud115200"
        Me.baud115200.Size = New System.Drawing.Size(74, 21)
        Me.baud115200.TabIndex = 6
        Me.baud115200.TabStop = True
        Me.baud115200.Text = "115200"
        Me.baud115200.UseVisualStyleBackColor = True
        '
        'baud57600
        '
        Me.baud57600.AutoSize = True
        Me.baud57600.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.baud57600.Location = New System.Drawing.Point(6, 88)
        Me.baud57600.Name = "baud57600"
        Me.baud57600.Size = New System.Drawing.Size(66, 21)
        Me.baud57600.TabIndex = 5
        Me.baud57600.TabStop = True
        Me.baud57600.Text = "57600"
        Me.baud57600.UseVisualStyleBackColor = True
        '
        'baud38400
        '
        Me.baud38400.AutoSize = True
        Me.baud38400.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.baud38400.Location = New System.Drawing.Point(6, 65)
        Me.baud38400.Name = "baud38400"
        Me.baud38400.Size = New System.Drawing.Size(66, 21)
        Me.baud38400.TabIndex = 4
        Me.baud38400.TabStop = True
        Me.baud38400.Text = "38400"
        Me.baud38400.UseVisualStyleBackColor = True
        '
        'baud19200
        '
        Me.baud19200.AutoSize = True
        Me.baud19200.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.baud19200.Location = New System.Drawing.Point(6, 42)
        Me.baud19200.Name = "baud19200"
        Me.baud19200.Size = New System.Drawing.Size(66, 21)
        Me.baud19200.TabIndex = 3
        Me.baud19200.TabStop = True
        Me.baud19200.Text = "19200"
        Me.baud19200.UseVisualStyleBackColor = True
        '
        'baud9600
        '
        Me.baud9600.AutoSize = True
        Me.baud9600.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.baud9600.Location = New System.Drawing.Point(6, 19)
        Me.baud9600.Name = "baud9600"
        Me.baud9600.Size = New System.Drawing.Size(58, 21)
        Me.baud9600.TabIndex = 2
        Me.baud9600.TabStop = True
        Me.baud9600.Text = "9600"
        Me.baud9600.UseVisualStyleBackColor = True
        '
        'ModBus_Settings
        '
        Me.AcceptButton = Me.sendBtn_mbConfig
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cancelBtn_mbConfig
        Me.ClientSize = New System.Drawing.Size(216, 216)
        Me.ControlBox = False
        Me.Controls.Add(Me.baudRateGrp)
        Me.Controls.Add(Me.mbAddress_Text)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ModBus_Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MODBUS CONFIG"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.baudRateGrp.ResumeLayout(False)
        Me.baudRateGrp.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents mbAddress_Text As System.Windows.Forms.TextBox
    Friend WithEvents baudRateGrp As System.Windows.Forms.GroupBox
    Friend WithEvents baud115200 As System.Windows.Forms.RadioButton
    Friend WithEvents baud57600 As System.Windows.Forms.RadioButton
    Friend WithEvents baud38400 As System.Windows.Forms.RadioButton
    Friend WithEvents baud19200 As System.Windows.Forms.RadioButton
    Friend WithEvents baud9600 As System.Windows.Forms.RadioButton
    Friend WithEvents cancelBtn_mbConfig As System.Windows.Forms.Button
    Friend WithEvents sendBtn_mbConfig As System.Windows.Forms.Button
End Class
