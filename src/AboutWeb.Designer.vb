<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AboutWeb
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutWeb))
        Me.AboutBox = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'AboutBox
        '
        Me.AboutBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AboutBox.Location = New System.Drawing.Point(0, 0)
        Me.AboutBox.MinimumSize = New System.Drawing.Size(20, 20)
        Me.AboutBox.Name = "AboutBox"
        Me.AboutBox.ScriptErrorsSuppressed = True
        Me.AboutBox.Size = New System.Drawing.Size(799, 641)
        Me.AboutBox.TabIndex = 0
        Me.AboutBox.Url = New System.Uri("http://contoso.example/", System.UriKind.Absolute)
        Me.AboutBox.WebBrowserShortcutsEnabled = False
        '
        'AboutWeb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(799, 641)
        Me.Controls.Add(Me.AboutBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AboutWeb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contoso on the Web"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents AboutBox As System.Windows.Forms.WebBrowser
End Class
