<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIndexView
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
        Me.components = New System.ComponentModel.Container
        Me.rtbindex = New System.Windows.Forms.RichTextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'rtbindex
        '
        Me.rtbindex.BackColor = System.Drawing.Color.Lavender
        Me.rtbindex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbindex.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbindex.ForeColor = System.Drawing.Color.DarkBlue
        Me.rtbindex.Location = New System.Drawing.Point(0, 0)
        Me.rtbindex.Name = "rtbindex"
        Me.rtbindex.ReadOnly = True
        Me.rtbindex.Size = New System.Drawing.Size(245, 300)
        Me.rtbindex.TabIndex = 0
        Me.rtbindex.Text = ""
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 2000
        '
        'frmIndexView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(245, 300)
        Me.Controls.Add(Me.rtbindex)
        Me.MaximizeBox = False
        Me.Name = "frmIndexView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Index View"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rtbindex As System.Windows.Forms.RichTextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
