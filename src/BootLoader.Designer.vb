<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BootLoader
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BootLoader))
        Me.blCancelButton = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.blSendButton = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.openHexFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.hexFileTextBox = New System.Windows.Forms.TextBox()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.TransmitWorker = New System.ComponentModel.BackgroundWorker()
        Me.fwTxComplete = New System.Windows.Forms.ProgressBar()
        Me.USB_WARN = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'blCancelButton
        '
        Me.blCancelButton.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.blCancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.blCancelButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.blCancelButton.Location = New System.Drawing.Point(73, 3)
        Me.blCancelButton.Name = "blCancelButton"
        Me.blCancelButton.Size = New System.Drawing.Size(64, 34)
        Me.blCancelButton.TabIndex = 0
        Me.blCancelButton.Text = "Cancel"
        Me.blCancelButton.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.blSendButton, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.blCancelButton, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(202, 112)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(140, 40)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'blSendButton
        '
        Me.blSendButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.blSendButton.Location = New System.Drawing.Point(3, 3)
        Me.blSendButton.Name = "blSendButton"
        Me.blSendButton.Size = New System.Drawing.Size(64, 34)
        Me.blSendButton.TabIndex = 1
        Me.blSendButton.Text = "Send"
        Me.blSendButton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Filename: "
        '
        'openHexFileDialog
        '
        Me.openHexFileDialog.FileName = "calrera_430.hex"
        Me.openHexFileDialog.Filter = "Hex Files|*.hex"
        '
        'hexFileTextBox
        '
        Me.hexFileTextBox.Location = New System.Drawing.Point(73, 6)
        Me.hexFileTextBox.Name = "hexFileTextBox"
        Me.hexFileTextBox.Size = New System.Drawing.Size(259, 20)
        Me.hexFileTextBox.TabIndex = 3
        '
        'BrowseButton
        '
        Me.BrowseButton.Location = New System.Drawing.Point(15, 32)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(74, 23)
        Me.BrowseButton.TabIndex = 4
        Me.BrowseButton.Text = "Browse"
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'fwTxComplete
        '
        Me.fwTxComplete.Location = New System.Drawing.Point(10, 60)
        Me.fwTxComplete.Name = "fwTxComplete"
        Me.fwTxComplete.Size = New System.Drawing.Size(320, 25)
        Me.fwTxComplete.Step = 1
        Me.fwTxComplete.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.fwTxComplete.TabIndex = 5
        Me.fwTxComplete.UseWaitCursor = True
        Me.fwTxComplete.Visible = False
        '
        'USB_WARN
        '
        Me.USB_WARN.AutoSize = True
        Me.USB_WARN.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.USB_WARN.ForeColor = System.Drawing.Color.Red
        Me.USB_WARN.Location = New System.Drawing.Point(12, 88)
        Me.USB_WARN.Name = "USB_WARN"
        Me.USB_WARN.Size = New System.Drawing.Size(325, 20)
        Me.USB_WARN.TabIndex = 6
        Me.USB_WARN.Text = "NOTE: DO NOT UNPLUG USB CABLE!!"
        Me.USB_WARN.Visible = False
        '
        'BootLoader
        '
        Me.AcceptButton = Me.blSendButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.blCancelButton
        Me.ClientSize = New System.Drawing.Size(354, 164)
        Me.ControlBox = False
        Me.Controls.Add(Me.USB_WARN)
        Me.Controls.Add(Me.fwTxComplete)
        Me.Controls.Add(Me.BrowseButton)
        Me.Controls.Add(Me.hexFileTextBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BootLoader"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Firmware Loader"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents blCancelButton As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents blSendButton As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents openHexFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents hexFileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents TransmitWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents fwTxComplete As System.Windows.Forms.ProgressBar
    Friend WithEvents USB_WARN As System.Windows.Forms.Label

End Class
