<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Register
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
        Me.LblNotRegistered = New System.Windows.Forms.Label()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblNotRegistered
        '
        Me.LblNotRegistered.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNotRegistered.Location = New System.Drawing.Point(12, 12)
        Me.LblNotRegistered.Name = "LblNotRegistered"
        Me.LblNotRegistered.Size = New System.Drawing.Size(360, 60)
        Me.LblNotRegistered.TabIndex = 0
        Me.LblNotRegistered.Text = "This copy of Minnesota Whist is not registered."
        Me.LblNotRegistered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnClose
        '
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.Location = New System.Drawing.Point(142, 80)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(100, 25)
        Me.BtnClose.TabIndex = 1
        Me.BtnClose.Text = "Close"
        '
        'Register
        '
        Me.AcceptButton = Me.BtnClose
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(384, 117)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.LblNotRegistered)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Register"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Minnesota Whist Registration"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblNotRegistered As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
