<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AlarmEnable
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Pump2Alarms = New System.Windows.Forms.CheckedListBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Pump3Alarms = New System.Windows.Forms.CheckedListBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.almEnCanBtn = New System.Windows.Forms.Button
        Me.almEnSendBtn = New System.Windows.Forms.Button
        Me.Pump1Alarms = New System.Windows.Forms.CheckedListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Pump2Alarms)
        Me.GroupBox2.Location = New System.Drawing.Point(134, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(116, 135)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Pump 2"
        '
        'Pump2Alarms
        '
        Me.Pump2Alarms.BackColor = System.Drawing.SystemColors.Control
        Me.Pump2Alarms.CheckOnClick = True
        Me.Pump2Alarms.FormattingEnabled = True
        Me.Pump2Alarms.Items.AddRange(New Object() {"Seal Fail", "Over Temp", "Contact Fail", "Spare"})
        Me.Pump2Alarms.Location = New System.Drawing.Point(6, 30)
        Me.Pump2Alarms.Name = "Pump2Alarms"
        Me.Pump2Alarms.Size = New System.Drawing.Size(104, 94)
        Me.Pump2Alarms.TabIndex = 1
        Me.Pump2Alarms.ThreeDCheckBoxes = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Pump3Alarms)
        Me.GroupBox3.Location = New System.Drawing.Point(256, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(116, 135)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Pump 3"
        '
        'Pump3Alarms
        '
        Me.Pump3Alarms.BackColor = System.Drawing.SystemColors.Control
        Me.Pump3Alarms.CheckOnClick = True
        Me.Pump3Alarms.FormattingEnabled = True
        Me.Pump3Alarms.Items.AddRange(New Object() {"Seal Fail", "Over Temp", "Contact Fail", "Spare"})
        Me.Pump3Alarms.Location = New System.Drawing.Point(6, 30)
        Me.Pump3Alarms.Name = "Pump3Alarms"
        Me.Pump3Alarms.Size = New System.Drawing.Size(104, 94)
        Me.Pump3Alarms.TabIndex = 2
        Me.Pump3Alarms.ThreeDCheckBoxes = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.almEnCanBtn, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.almEnSendBtn, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(225, 160)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(150, 30)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'almEnCanBtn
        '
        Me.almEnCanBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.almEnCanBtn.Location = New System.Drawing.Point(78, 3)
        Me.almEnCanBtn.Name = "almEnCanBtn"
        Me.almEnCanBtn.Size = New System.Drawing.Size(69, 24)
        Me.almEnCanBtn.TabIndex = 4
        Me.almEnCanBtn.Text = "Cancel"
        Me.almEnCanBtn.UseVisualStyleBackColor = True
        '
        'almEnSendBtn
        '
        Me.almEnSendBtn.Location = New System.Drawing.Point(3, 3)
        Me.almEnSendBtn.Name = "almEnSendBtn"
        Me.almEnSendBtn.Size = New System.Drawing.Size(69, 24)
        Me.almEnSendBtn.TabIndex = 3
        Me.almEnSendBtn.Text = "Send"
        Me.almEnSendBtn.UseVisualStyleBackColor = True
        '
        'Pump1Alarms
        '
        Me.Pump1Alarms.BackColor = System.Drawing.SystemColors.Control
        Me.Pump1Alarms.CheckOnClick = True
        Me.Pump1Alarms.FormattingEnabled = True
        Me.Pump1Alarms.Items.AddRange(New Object() {"Seal Fail", "Over Temp", "Contact Fail", "Spare"})
        Me.Pump1Alarms.Location = New System.Drawing.Point(6, 30)
        Me.Pump1Alarms.Name = "Pump1Alarms"
        Me.Pump1Alarms.Size = New System.Drawing.Size(104, 94)
        Me.Pump1Alarms.TabIndex = 0
        Me.Pump1Alarms.ThreeDCheckBoxes = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Pump1Alarms)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(116, 135)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pump 1"
        '
        'AlarmEnable
        '
        Me.AcceptButton = Me.almEnSendBtn
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.almEnCanBtn
        Me.ClientSize = New System.Drawing.Size(387, 197)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AlarmEnable"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alarms Enable"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents almEnCanBtn As System.Windows.Forms.Button
    Friend WithEvents almEnSendBtn As System.Windows.Forms.Button
    Friend WithEvents Pump1Alarms As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Pump2Alarms As System.Windows.Forms.CheckedListBox
    Friend WithEvents Pump3Alarms As System.Windows.Forms.CheckedListBox


End Class
