<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalibrateInput
    Inherits System.Windows.Forms.Form

    'Form over-rides dispose to clean up the component list.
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
        Me.warnLabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.rawText = New System.Windows.Forms.TextBox()
        Me.zeroText = New System.Windows.Forms.TextBox()
        Me.spanText = New System.Windows.Forms.TextBox()
        Me.rstZeroBtn = New System.Windows.Forms.Button()
        Me.rstSpanBtn = New System.Windows.Forms.Button()
        Me.sendZero_inCal = New System.Windows.Forms.Button()
        Me.sendButton_inCal = New System.Windows.Forms.Button()
        Me.cancelButton_inCal = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.sendSpan_inCal = New System.Windows.Forms.Button()
        Me.refresh_inCal = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'warnLabel
        '
        Me.warnLabel.AutoSize = True
        Me.warnLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.warnLabel.Location = New System.Drawing.Point(12, 9)
        Me.warnLabel.Name = "warnLabel"
        Me.warnLabel.Size = New System.Drawing.Size(87, 17)
        Me.warnLabel.TabIndex = 0
        Me.warnLabel.Text = "**Warning!!**"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(350, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "BAD CALIBRATION WILL CAUSE ERRATIC RESULTS!"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(23, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(323, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "PLEASE USE CAUTION WITH THESE SETTINGS!"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 17)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Zero:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 17)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Span:"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(42, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 17)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Raw ADC:"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.rawText, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(190, 75)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(156, 58)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'rawText
        '
        Me.rawText.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rawText.Enabled = False
        Me.rawText.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rawText.Location = New System.Drawing.Point(15, 28)
        Me.rawText.Name = "rawText"
        Me.rawText.Size = New System.Drawing.Size(125, 23)
        Me.rawText.TabIndex = 6
        Me.rawText.TabStop = False
        Me.rawText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'zeroText
        '
        Me.zeroText.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zeroText.Location = New System.Drawing.Point(48, 75)
        Me.zeroText.Name = "zeroText"
        Me.zeroText.Size = New System.Drawing.Size(100, 23)
        Me.zeroText.TabIndex = 1
        Me.zeroText.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'spanText
        '
        Me.spanText.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spanText.Location = New System.Drawing.Point(48, 110)
        Me.spanText.Name = "spanText"
        Me.spanText.Size = New System.Drawing.Size(100, 23)
        Me.spanText.TabIndex = 2
        Me.spanText.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rstZeroBtn
        '
        Me.rstZeroBtn.Location = New System.Drawing.Point(154, 75)
        Me.rstZeroBtn.Name = "rstZeroBtn"
        Me.rstZeroBtn.Size = New System.Drawing.Size(26, 23)
        Me.rstZeroBtn.TabIndex = 10
        Me.rstZeroBtn.TabStop = False
        Me.rstZeroBtn.Text = "<-"
        Me.rstZeroBtn.UseVisualStyleBackColor = True
        '
        'rstSpanBtn
        '
        Me.rstSpanBtn.Location = New System.Drawing.Point(154, 110)
        Me.rstSpanBtn.Name = "rstSpanBtn"
        Me.rstSpanBtn.Size = New System.Drawing.Size(26, 23)
        Me.rstSpanBtn.TabIndex = 11
        Me.rstSpanBtn.TabStop = False
        Me.rstSpanBtn.Text = "<-"
        Me.rstSpanBtn.UseVisualStyleBackColor = True
        '
        'sendZero_inCal
        '
        Me.sendZero_inCal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.sendZero_inCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sendZero_inCal.Location = New System.Drawing.Point(360, 71)
        Me.sendZero_inCal.Name = "sendZero_inCal"
        Me.sendZero_inCal.Size = New System.Drawing.Size(97, 30)
        Me.sendZero_inCal.TabIndex = 4
        Me.sendZero_inCal.Text = "Send Zero"
        Me.sendZero_inCal.UseVisualStyleBackColor = True
        '
        'sendButton_inCal
        '
        Me.sendButton_inCal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.sendButton_inCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sendButton_inCal.Location = New System.Drawing.Point(3, 4)
        Me.sendButton_inCal.Name = "sendButton_inCal"
        Me.sendButton_inCal.Size = New System.Drawing.Size(97, 25)
        Me.sendButton_inCal.TabIndex = 0
        Me.sendButton_inCal.Text = "Send Both"
        Me.sendButton_inCal.UseVisualStyleBackColor = True
        '
        'cancelButton_inCal
        '
        Me.cancelButton_inCal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cancelButton_inCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cancelButton_inCal.Location = New System.Drawing.Point(117, 4)
        Me.cancelButton_inCal.Name = "cancelButton_inCal"
        Me.cancelButton_inCal.Size = New System.Drawing.Size(75, 25)
        Me.cancelButton_inCal.TabIndex = 3
        Me.cancelButton_inCal.Text = "Close"
        Me.cancelButton_inCal.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.cancelButton_inCal, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.sendButton_inCal, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(265, 205)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(206, 33)
        Me.TableLayoutPanel2.TabIndex = 9
        '
        'sendSpan_inCal
        '
        Me.sendSpan_inCal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.sendSpan_inCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sendSpan_inCal.Location = New System.Drawing.Point(360, 109)
        Me.sendSpan_inCal.Name = "sendSpan_inCal"
        Me.sendSpan_inCal.Size = New System.Drawing.Size(97, 30)
        Me.sendSpan_inCal.TabIndex = 12
        Me.sendSpan_inCal.Text = "Send Span"
        Me.sendSpan_inCal.UseVisualStyleBackColor = True
        '
        'refresh_inCal
        '
        Me.refresh_inCal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.refresh_inCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.refresh_inCal.Location = New System.Drawing.Point(205, 139)
        Me.refresh_inCal.Name = "refresh_inCal"
        Me.refresh_inCal.Size = New System.Drawing.Size(125, 30)
        Me.refresh_inCal.TabIndex = 13
        Me.refresh_inCal.Text = "Refresh ADC"
        Me.refresh_inCal.UseVisualStyleBackColor = True
        '
        'CalibrateInput
        '
        Me.AcceptButton = Me.sendButton_inCal
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(483, 241)
        Me.ControlBox = False
        Me.Controls.Add(Me.refresh_inCal)
        Me.Controls.Add(Me.sendSpan_inCal)
        Me.Controls.Add(Me.sendZero_inCal)
        Me.Controls.Add(Me.rstSpanBtn)
        Me.Controls.Add(Me.rstZeroBtn)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.spanText)
        Me.Controls.Add(Me.zeroText)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.warnLabel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CalibrateInput"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "INPUT CALIBRATION"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents warnLabel As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents rawText As TextBox
    Friend WithEvents zeroText As TextBox
    Friend WithEvents spanText As TextBox
    Friend WithEvents rstZeroBtn As Button
    Friend WithEvents rstSpanBtn As Button
    Friend WithEvents sendZero_inCal As Button
    Friend WithEvents sendButton_inCal As Button
    Friend WithEvents cancelButton_inCal As Button
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents sendSpan_inCal As Button
    Friend WithEvents refresh_inCal As Button
End Class
