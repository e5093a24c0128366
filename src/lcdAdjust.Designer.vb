<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lcdAdjust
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
        Me.lcdBL_TextBox = New System.Windows.Forms.TextBox()
        Me.lcdCont_TextBox = New System.Windows.Forms.TextBox()
        Me.cancelButton_lcd = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.sendButton_lcd = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.bl_Invalid = New System.Windows.Forms.Label()
        Me.cont_Invalid = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "LCD Backlight :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "LCD Contrast :"
        '
        'lcdBL_TextBox
        '
        Me.lcdBL_TextBox.Location = New System.Drawing.Point(122, 8)
        Me.lcdBL_TextBox.Name = "lcdBL_TextBox"
        Me.lcdBL_TextBox.Size = New System.Drawing.Size(70, 20)
        Me.lcdBL_TextBox.TabIndex = 0
        Me.lcdBL_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lcdCont_TextBox
        '
        Me.lcdCont_TextBox.Location = New System.Drawing.Point(122, 63)
        Me.lcdCont_TextBox.Name = "lcdCont_TextBox"
        Me.lcdCont_TextBox.Size = New System.Drawing.Size(70, 20)
        Me.lcdCont_TextBox.TabIndex = 1
        Me.lcdCont_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cancelButton_lcd
        '
        Me.cancelButton_lcd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cancelButton_lcd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cancelButton_lcd.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cancelButton_lcd.Location = New System.Drawing.Point(90, 3)
        Me.cancelButton_lcd.Name = "cancelButton_lcd"
        Me.cancelButton_lcd.Size = New System.Drawing.Size(82, 25)
        Me.cancelButton_lcd.TabIndex = 3
        Me.cancelButton_lcd.Text = "Cancel"
        Me.cancelButton_lcd.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.cancelButton_lcd, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.sendButton_lcd, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(20, 114)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(175, 31)
        Me.TableLayoutPanel1.TabIndex = 5
        '
        'sendButton_lcd
        '
        Me.sendButton_lcd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.sendButton_lcd.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sendButton_lcd.Location = New System.Drawing.Point(3, 3)
        Me.sendButton_lcd.Name = "sendButton_lcd"
        Me.sendButton_lcd.Size = New System.Drawing.Size(81, 25)
        Me.sendButton_lcd.TabIndex = 2
        Me.sendButton_lcd.Text = "Send"
        Me.sendButton_lcd.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(129, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 17)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "(24 - 34)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(129, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "(17 - 31)"
        '
        'bl_Invalid
        '
        Me.bl_Invalid.AutoSize = True
        Me.bl_Invalid.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl_Invalid.ForeColor = System.Drawing.Color.Red
        Me.bl_Invalid.Location = New System.Drawing.Point(12, 33)
        Me.bl_Invalid.Name = "bl_Invalid"
        Me.bl_Invalid.Size = New System.Drawing.Size(88, 17)
        Me.bl_Invalid.TabIndex = 8
        Me.bl_Invalid.Text = "Value Invalid"
        Me.bl_Invalid.Visible = False
        '
        'cont_Invalid
        '
        Me.cont_Invalid.AutoSize = True
        Me.cont_Invalid.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cont_Invalid.ForeColor = System.Drawing.Color.Red
        Me.cont_Invalid.Location = New System.Drawing.Point(12, 86)
        Me.cont_Invalid.Name = "cont_Invalid"
        Me.cont_Invalid.Size = New System.Drawing.Size(88, 17)
        Me.cont_Invalid.TabIndex = 9
        Me.cont_Invalid.Text = "Value Invalid"
        Me.cont_Invalid.Visible = False
        '
        'lcdAdjust
        '
        Me.AcceptButton = Me.sendButton_lcd
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(207, 157)
        Me.ControlBox = False
        Me.Controls.Add(Me.cont_Invalid)
        Me.Controls.Add(Me.bl_Invalid)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.lcdCont_TextBox)
        Me.Controls.Add(Me.lcdBL_TextBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "lcdAdjust"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Adjust Model 430 LCD"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lcdBL_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents lcdCont_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents cancelButton_lcd As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents sendButton_lcd As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bl_Invalid As System.Windows.Forms.Label
    Friend WithEvents cont_Invalid As System.Windows.Forms.Label

End Class
