<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Help1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Help1))
        Me.GameRules = New System.Windows.Forms.RichTextBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'GameRules
        '
        Me.GameRules.BackColor = System.Drawing.Color.LightSkyBlue
        Me.GameRules.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GameRules.Location = New System.Drawing.Point(0, 2)
        Me.GameRules.Name = "GameRules"
        Me.GameRules.ReadOnly = True
        Me.GameRules.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.GameRules.Size = New System.Drawing.Size(872, 616)
        Me.GameRules.TabIndex = 0
        Me.GameRules.Text = ""
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.DarkCyan
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.Color.OldLace
        Me.BtnClose.Location = New System.Drawing.Point(352, 624)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(123, 23)
        Me.BtnClose.TabIndex = 1
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'Help1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(872, 653)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.GameRules)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Help1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Minnesota Whist Help"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GameRules As System.Windows.Forms.RichTextBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
