<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OutputRange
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.outRngSnd = New System.Windows.Forms.Button()
        Me.outRngCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lowOutRange = New System.Windows.Forms.TextBox()
        Me.highOutRange = New System.Windows.Forms.TextBox()
        Me.unitLowOutRange = New System.Windows.Forms.Label()
        Me.unitHighOutRange = New System.Windows.Forms.Label()
        Me.FeetInchWarning = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.outRngSnd, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.outRngCancel, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(51, 77)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(164, 30)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'outRngSnd
        '
        Me.outRngSnd.Location = New System.Drawing.Point(3, 3)
        Me.outRngSnd.Name = "outRngSnd"
        Me.outRngSnd.Size = New System.Drawing.Size(75, 23)
        Me.outRngSnd.TabIndex = 1
        Me.outRngSnd.Text = "Send"
        Me.outRngSnd.UseVisualStyleBackColor = True
        '
        'outRngCancel
        '
        Me.outRngCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.outRngCancel.Location = New System.Drawing.Point(85, 3)
        Me.outRngCancel.Name = "outRngCancel"
        Me.outRngCancel.Size = New System.Drawing.Size(75, 23)
        Me.outRngCancel.TabIndex = 0
        Me.outRngCancel.Text = "Cancel"
        Me.outRngCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "4 mA ="
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "20 mA ="
        '
        'lowOutRange
        '
        Me.lowOutRange.Location = New System.Drawing.Point(88, 41)
        Me.lowOutRange.Name = "lowOutRange"
        Me.lowOutRange.Size = New System.Drawing.Size(96, 23)
        Me.lowOutRange.TabIndex = 3
        '
        'highOutRange
        '
        Me.highOutRange.Location = New System.Drawing.Point(88, 12)
        Me.highOutRange.Name = "highOutRange"
        Me.highOutRange.Size = New System.Drawing.Size(96, 23)
        Me.highOutRange.TabIndex = 4
        '
        'unitLowOutRange
        '
        Me.unitLowOutRange.AutoSize = True
        Me.unitLowOutRange.Location = New System.Drawing.Point(190, 44)
        Me.unitLowOutRange.Name = "unitLowOutRange"
        Me.unitLowOutRange.Size = New System.Drawing.Size(25, 17)
        Me.unitLowOutRange.TabIndex = 5
        Me.unitLowOutRange.Text = "FT"
        '
        'unitHighOutRange
        '
        Me.unitHighOutRange.AutoSize = True
        Me.unitHighOutRange.Location = New System.Drawing.Point(190, 15)
        Me.unitHighOutRange.Name = "unitHighOutRange"
        Me.unitHighOutRange.Size = New System.Drawing.Size(25, 17)
        Me.unitHighOutRange.TabIndex = 6
        Me.unitHighOutRange.Text = "FT"
        '
        'FeetInchWarning
        '
        Me.FeetInchWarning.AutoSize = True
        Me.FeetInchWarning.Location = New System.Drawing.Point(10, 77)
        Me.FeetInchWarning.Name = "FeetInchWarning"
        Me.FeetInchWarning.Size = New System.Drawing.Size(0, 17)
        Me.FeetInchWarning.TabIndex = 7
        Me.FeetInchWarning.Visible = False
        '
        'OutputRange
        '
        Me.AcceptButton = Me.outRngSnd
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.outRngCancel
        Me.ClientSize = New System.Drawing.Size(259, 119)
        Me.ControlBox = False
        Me.Controls.Add(Me.FeetInchWarning)
        Me.Controls.Add(Me.unitHighOutRange)
        Me.Controls.Add(Me.unitLowOutRange)
        Me.Controls.Add(Me.highOutRange)
        Me.Controls.Add(Me.lowOutRange)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OutputRange"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Output Range"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents outRngSnd As Button
    Friend WithEvents outRngCancel As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lowOutRange As TextBox
    Friend WithEvents highOutRange As TextBox
    Friend WithEvents unitLowOutRange As Label
    Friend WithEvents unitHighOutRange As Label
    Friend WithEvents FeetInchWarning As Label
End Class
