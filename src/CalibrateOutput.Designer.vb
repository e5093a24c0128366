Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalibrateOutput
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cancelButton_outCal = New System.Windows.Forms.Button()
        Me.sendButton_outCal = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.spanText_outCal = New System.Windows.Forms.TextBox()
        Me.zeroText_outCal = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.warnLabel = New System.Windows.Forms.Label()
        Me.zroDefBtn = New System.Windows.Forms.Button()
        Me.spnDefBtn = New System.Windows.Forms.Button()
        Me.sendZero_outCal = New System.Windows.Forms.Button()
        Me.sendSpan_outCal = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.autoSpan_outCal = New System.Windows.Forms.Button()
        Me.autoZero_outCal = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 17)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Span:"
        '
        'cancelButton_outCal
        '
        Me.cancelButton_outCal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cancelButton_outCal.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cancelButton_outCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cancelButton_outCal.Location = New System.Drawing.Point(96, 8)
        Me.cancelButton_outCal.Name = "cancelButton_outCal"
        Me.cancelButton_outCal.Size = New System.Drawing.Size(75, 23)
        Me.cancelButton_outCal.TabIndex = 3
        Me.cancelButton_outCal.Text = "Close"
        Me.cancelButton_outCal.UseVisualStyleBackColor = True
        '
        'sendButton_outCal
        '
        Me.sendButton_outCal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.sendButton_outCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sendButton_outCal.Location = New System.Drawing.Point(3, 8)
        Me.sendButton_outCal.Name = "sendButton_outCal"
        Me.sendButton_outCal.Size = New System.Drawing.Size(83, 23)
        Me.sendButton_outCal.TabIndex = 0
        Me.sendButton_outCal.Text = "Send Both"
        Me.sendButton_outCal.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.cancelButton_outCal, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.sendButton_outCal, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(241, 205)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(179, 40)
        Me.TableLayoutPanel2.TabIndex = 17
        '
        'spanText_outCal
        '
        Me.spanText_outCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spanText_outCal.Location = New System.Drawing.Point(63, 114)
        Me.spanText_outCal.Name = "spanText_outCal"
        Me.spanText_outCal.Size = New System.Drawing.Size(100, 23)
        Me.spanText_outCal.TabIndex = 2
        '
        'zeroText_outCal
        '
        Me.zeroText_outCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zeroText_outCal.Location = New System.Drawing.Point(63, 67)
        Me.zeroText_outCal.Name = "zeroText_outCal"
        Me.zeroText_outCal.Size = New System.Drawing.Size(100, 23)
        Me.zeroText_outCal.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 17)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Zero:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(27, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(323, 17)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "PLEASE USE CAUTION WITH THESE SETTINGS!"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(350, 17)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "BAD CALIBRATION WILL CAUSE ERRATIC RESULTS!"
        '
        'warnLabel
        '
        Me.warnLabel.AutoSize = True
        Me.warnLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.warnLabel.Location = New System.Drawing.Point(12, 9)
        Me.warnLabel.Name = "warnLabel"
        Me.warnLabel.Size = New System.Drawing.Size(87, 17)
        Me.warnLabel.TabIndex = 10
        Me.warnLabel.Text = "**Warning!!**"
        '
        'zroDefBtn
        '
        Me.zroDefBtn.Location = New System.Drawing.Point(169, 67)
        Me.zroDefBtn.Name = "zroDefBtn"
        Me.zroDefBtn.Size = New System.Drawing.Size(75, 23)
        Me.zroDefBtn.TabIndex = 18
        Me.zroDefBtn.TabStop = False
        Me.zroDefBtn.Text = "<- Default"
        Me.zroDefBtn.UseVisualStyleBackColor = True
        '
        'spnDefBtn
        '
        Me.spnDefBtn.Location = New System.Drawing.Point(169, 114)
        Me.spnDefBtn.Name = "spnDefBtn"
        Me.spnDefBtn.Size = New System.Drawing.Size(75, 23)
        Me.spnDefBtn.TabIndex = 19
        Me.spnDefBtn.TabStop = False
        Me.spnDefBtn.Text = "<- Default"
        Me.spnDefBtn.UseVisualStyleBackColor = True
        '
        'sendZero_outCal
        '
        Me.sendZero_outCal.Location = New System.Drawing.Point(250, 67)
        Me.sendZero_outCal.Name = "sendZero_outCal"
        Me.sendZero_outCal.Size = New System.Drawing.Size(75, 23)
        Me.sendZero_outCal.TabIndex = 20
        Me.sendZero_outCal.TabStop = False
        Me.sendZero_outCal.Text = "Send Zero"
        Me.sendZero_outCal.UseVisualStyleBackColor = True
        '
        'sendSpan_outCal
        '
        Me.sendSpan_outCal.Location = New System.Drawing.Point(250, 114)
        Me.sendSpan_outCal.Name = "sendSpan_outCal"
        Me.sendSpan_outCal.Size = New System.Drawing.Size(75, 23)
        Me.sendSpan_outCal.TabIndex = 21
        Me.sendSpan_outCal.TabStop = False
        Me.sendSpan_outCal.Text = "Send Span"
        Me.sendSpan_outCal.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(109, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(296, 17)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "NOTE: WHEN SELECTING AUTO BUTTONS,"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(109, 169)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(308, 17)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "ZERO AND SPAN VALUES MAY NOT CHANGE"
        '
        'autoSpan_outCal
        '
        Me.autoSpan_outCal.Location = New System.Drawing.Point(331, 114)
        Me.autoSpan_outCal.Name = "autoSpan_outCal"
        Me.autoSpan_outCal.Size = New System.Drawing.Size(75, 23)
        Me.autoSpan_outCal.TabIndex = 25
        Me.autoSpan_outCal.TabStop = False
        Me.autoSpan_outCal.Text = "Auto Span"
        Me.autoSpan_outCal.UseVisualStyleBackColor = True
        '
        'autoZero_outCal
        '
        Me.autoZero_outCal.Location = New System.Drawing.Point(331, 67)
        Me.autoZero_outCal.Name = "autoZero_outCal"
        Me.autoZero_outCal.Size = New System.Drawing.Size(75, 23)
        Me.autoZero_outCal.TabIndex = 24
        Me.autoZero_outCal.TabStop = False
        Me.autoZero_outCal.Text = "Auto Zero"
        Me.autoZero_outCal.UseVisualStyleBackColor = True
        '
        'CalibrateOutput
        '
        Me.AcceptButton = Me.sendButton_outCal
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cancelButton_outCal
        Me.ClientSize = New System.Drawing.Size(432, 246)
        Me.ControlBox = False
        Me.Controls.Add(Me.autoSpan_outCal)
        Me.Controls.Add(Me.autoZero_outCal)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.sendSpan_outCal)
        Me.Controls.Add(Me.sendZero_outCal)
        Me.Controls.Add(Me.spnDefBtn)
        Me.Controls.Add(Me.zroDefBtn)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.spanText_outCal)
        Me.Controls.Add(Me.zeroText_outCal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.warnLabel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CalibrateOutput"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CalibrateOutput"
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As Label
    Friend WithEvents cancelButton_outCal As Button
    Friend WithEvents sendButton_outCal As Button
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents spanText_outCal As TextBox
    Friend WithEvents zeroText_outCal As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents warnLabel As Label
    Friend WithEvents zroDefBtn As Button
    Friend WithEvents spnDefBtn As Button
    Friend WithEvents sendZero_outCal As Button
    Friend WithEvents sendSpan_outCal As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents autoSpan_outCal As Button
    Friend WithEvents autoZero_outCal As Button
End Class
