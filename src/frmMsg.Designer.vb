<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMsg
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

    'NOTE: the Windows Form Designer requires the following procedure
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RTF2 = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'RTF2
        '
        Me.RTF2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RTF2.Location = New System.Drawing.Point(0, 0)
        Me.RTF2.Name = "RTF2"
        Me.RTF2.Size = New System.Drawing.Size(406, 126)
        Me.RTF2.TabIndex = 0
        Me.RTF2.Text = ""
        '
        'frmMsg
        '
        Me.ClientSize = New System.Drawing.Size(406, 126)
        Me.Controls.Add(Me.RTF2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMsg"
        Me.Text = "frmMsg"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RTF2 As System.Windows.Forms.RichTextBox
End Class
