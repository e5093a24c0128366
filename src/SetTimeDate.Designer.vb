<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetTimeDate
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.setHours = New System.Windows.Forms.TextBox()
        Me.setMinutes = New System.Windows.Forms.TextBox()
        Me.setSeconds = New System.Windows.Forms.TextBox()
        Me.setContDate = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tMode24 = New System.Windows.Forms.RadioButton()
        Me.tMode12 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.amRadioButton = New System.Windows.Forms.RadioButton()
        Me.pmRadioButton = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.sendButton_time = New System.Windows.Forms.Button()
        Me.cancelButton_time = New System.Windows.Forms.Button()
        Me.time_Invalid = New System.Windows.Forms.Label()
        Me.timeDateSimText = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Date :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Time (h:m:s) :"
        '
        'setContDate
        '
        Me.setContDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.setContDate.Location = New System.Drawing.Point(122, 10)
        Me.setContDate.Name = "setContDate"
        Me.setContDate.Size = New System.Drawing.Size(110, 20)
        Me.setContDate.TabIndex = 0
        '
        'setHours
        '
        Me.setHours.Location = New System.Drawing.Point(122, 45)
        Me.setHours.MaxLength = 2
        Me.setHours.Name = "setHours"
        Me.setHours.Size = New System.Drawing.Size(30, 20)
        Me.setHours.TabIndex = 1
        Me.setHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'setMinutes
        '
        Me.setMinutes.Location = New System.Drawing.Point(162, 45)
        Me.setMinutes.MaxLength = 2
        Me.setMinutes.Name = "setMinutes"
        Me.setMinutes.Size = New System.Drawing.Size(30, 20)
        Me.setMinutes.TabIndex = 2
        Me.setMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'setSeconds
        '
        Me.setSeconds.Location = New System.Drawing.Point(202, 45)
        Me.setSeconds.MaxLength = 2
        Me.setSeconds.Name = "setSeconds"
        Me.setSeconds.Size = New System.Drawing.Size(30, 20)
        Me.setSeconds.TabIndex = 3
        Me.setSeconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tMode24)
        Me.GroupBox1.Controls.Add(Me.tMode12)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 75)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(105, 70)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Time Mode"
        '
        'tMode24
        '
        Me.tMode24.AutoSize = True
        Me.tMode24.Checked = True
        Me.tMode24.Location = New System.Drawing.Point(10, 20)
        Me.tMode24.Name = "tMode24"
        Me.tMode24.Size = New System.Drawing.Size(60, 17)
        Me.tMode24.TabIndex = 0
        Me.tMode24.TabStop = True
        Me.tMode24.Text = "24 hr"
        '
        'tMode12
        '
        Me.tMode12.AutoSize = True
        Me.tMode12.Location = New System.Drawing.Point(10, 43)
        Me.tMode12.Name = "tMode12"
        Me.tMode12.Size = New System.Drawing.Size(60, 17)
        Me.tMode12.TabIndex = 1
        Me.tMode12.Text = "12 hr"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.amRadioButton)
        Me.GroupBox2.Controls.Add(Me.pmRadioButton)
        Me.GroupBox2.Location = New System.Drawing.Point(127, 75)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(105, 70)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "am / pm"
        '
        'amRadioButton
        '
        Me.amRadioButton.AutoSize = True
        Me.amRadioButton.Enabled = False
        Me.amRadioButton.Location = New System.Drawing.Point(10, 20)
        Me.amRadioButton.Name = "amRadioButton"
        Me.amRadioButton.Size = New System.Drawing.Size(45, 17)
        Me.amRadioButton.TabIndex = 0
        Me.amRadioButton.Text = "am"
        '
        'pmRadioButton
        '
        Me.pmRadioButton.AutoSize = True
        Me.pmRadioButton.Enabled = False
        Me.pmRadioButton.Location = New System.Drawing.Point(10, 43)
        Me.pmRadioButton.Name = "pmRadioButton"
        Me.pmRadioButton.Size = New System.Drawing.Size(45, 17)
        Me.pmRadioButton.TabIndex = 1
        Me.pmRadioButton.Text = "pm"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.sendButton_time, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cancelButton_time, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(57, 195)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(175, 31)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'sendButton_time
        '
        Me.sendButton_time.Location = New System.Drawing.Point(3, 3)
        Me.sendButton_time.Name = "sendButton_time"
        Me.sendButton_time.Size = New System.Drawing.Size(81, 25)
        Me.sendButton_time.TabIndex = 0
        Me.sendButton_time.Text = "OK"
        Me.sendButton_time.UseVisualStyleBackColor = True
        '
        'cancelButton_time
        '
        Me.cancelButton_time.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cancelButton_time.Location = New System.Drawing.Point(90, 3)
        Me.cancelButton_time.Name = "cancelButton_time"
        Me.cancelButton_time.Size = New System.Drawing.Size(82, 25)
        Me.cancelButton_time.TabIndex = 1
        Me.cancelButton_time.Text = "Cancel"
        Me.cancelButton_time.UseVisualStyleBackColor = True
        '
        'time_Invalid
        '
        Me.time_Invalid.AutoSize = True
        Me.time_Invalid.ForeColor = System.Drawing.Color.Red
        Me.time_Invalid.Location = New System.Drawing.Point(12, 152)
        Me.time_Invalid.Name = "time_Invalid"
        Me.time_Invalid.Size = New System.Drawing.Size(90, 13)
        Me.time_Invalid.TabIndex = 7
        Me.time_Invalid.Text = "Invalid time"
        Me.time_Invalid.Visible = False
        '
        'timeDateSimText
        '
        Me.timeDateSimText.AutoSize = True
        Me.timeDateSimText.ForeColor = System.Drawing.Color.Blue
        Me.timeDateSimText.Location = New System.Drawing.Point(12, 172)
        Me.timeDateSimText.Name = "timeDateSimText"
        Me.timeDateSimText.Size = New System.Drawing.Size(220, 13)
        Me.timeDateSimText.TabIndex = 8
        Me.timeDateSimText.Text = "Simulation: no controller is connected"
        Me.timeDateSimText.Visible = False
        '
        'SetTimeDate
        '
        Me.AcceptButton = Me.sendButton_time
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cancelButton_time
        Me.ClientSize = New System.Drawing.Size(244, 238)
        Me.ControlBox = False
        Me.Controls.Add(Me.timeDateSimText)
        Me.Controls.Add(Me.time_Invalid)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.setSeconds)
        Me.Controls.Add(Me.setMinutes)
        Me.Controls.Add(Me.setHours)
        Me.Controls.Add(Me.setContDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetTimeDate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set Time/Date"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents setHours As System.Windows.Forms.TextBox
    Friend WithEvents setMinutes As System.Windows.Forms.TextBox
    Friend WithEvents setSeconds As System.Windows.Forms.TextBox
    Friend WithEvents setContDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tMode24 As System.Windows.Forms.RadioButton
    Friend WithEvents tMode12 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents amRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents pmRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents sendButton_time As System.Windows.Forms.Button
    Friend WithEvents cancelButton_time As System.Windows.Forms.Button
    Friend WithEvents time_Invalid As System.Windows.Forms.Label
    Friend WithEvents timeDateSimText As System.Windows.Forms.Label

End Class
