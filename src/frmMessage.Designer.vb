<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rtbmessage = New System.Windows.Forms.RichTextBox
        Me.cmdok = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'rtbmessage
        '
        Me.rtbmessage.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbmessage.Location = New System.Drawing.Point(9, 9)
        Me.rtbmessage.Name = "rtbmessage"
        Me.rtbmessage.ReadOnly = True
        Me.rtbmessage.Size = New System.Drawing.Size(462, 300)
        Me.rtbmessage.TabIndex = 0
        Me.rtbmessage.Text = ""
        '
        'cmdok
        '
        Me.cmdok.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdok.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdok.Location = New System.Drawing.Point(199, 318)
        Me.cmdok.Name = "cmdok"
        Me.cmdok.Size = New System.Drawing.Size(83, 29)
        Me.cmdok.TabIndex = 1
        Me.cmdok.Text = "Ok"
        '
        'frmMessage
        '
        Me.AcceptButton = Me.cmdok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(480, 356)
        Me.Controls.Add(Me.cmdok)
        Me.Controls.Add(Me.rtbmessage)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMessage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Message"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rtbmessage As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdok As System.Windows.Forms.Button
End Class
