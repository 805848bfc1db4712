<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCostingRate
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
        Me.dgvcost = New System.Windows.Forms.DataGridView
        Me.colbase = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colvalue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmdsave = New System.Windows.Forms.Button
        Me.cmdclose = New System.Windows.Forms.Button
        CType(Me.dgvcost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvcost
        '
        Me.dgvcost.AllowUserToAddRows = False
        Me.dgvcost.AllowUserToDeleteRows = False
        Me.dgvcost.BackgroundColor = System.Drawing.Color.Lavender
        Me.dgvcost.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colbase, Me.colname, Me.colvalue})
        Me.dgvcost.Location = New System.Drawing.Point(12, 12)
        Me.dgvcost.Name = "dgvcost"
        Me.dgvcost.RowHeadersWidth = 23
        Me.dgvcost.Size = New System.Drawing.Size(436, 200)
        Me.dgvcost.TabIndex = 0
        '
        'colbase
        '
        Me.colbase.HeaderText = "Base Item"
        Me.colbase.Name = "colbase"
        Me.colbase.Width = 140
        '
        'colname
        '
        Me.colname.HeaderText = "Name"
        Me.colname.Name = "colname"
        Me.colname.Width = 140
        '
        'colvalue
        '
        Me.colvalue.HeaderText = "Value"
        Me.colvalue.Name = "colvalue"
        Me.colvalue.Width = 110
        '
        'cmdsave
        '
        Me.cmdsave.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdsave.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdsave.Location = New System.Drawing.Point(120, 222)
        Me.cmdsave.Name = "cmdsave"
        Me.cmdsave.Size = New System.Drawing.Size(83, 29)
        Me.cmdsave.TabIndex = 1
        Me.cmdsave.Text = "Save"
        '
        'cmdclose
        '
        Me.cmdclose.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdclose.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdclose.Location = New System.Drawing.Point(256, 222)
        Me.cmdclose.Name = "cmdclose"
        Me.cmdclose.Size = New System.Drawing.Size(83, 29)
        Me.cmdclose.TabIndex = 2
        Me.cmdclose.Text = "Close"
        '
        'frmCostingRate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(460, 262)
        Me.Controls.Add(Me.cmdclose)
        Me.Controls.Add(Me.cmdsave)
        Me.Controls.Add(Me.dgvcost)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCostingRate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Costing Rate Setting"
        CType(Me.dgvcost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvcost As System.Windows.Forms.DataGridView
    Friend WithEvents colbase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colvalue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdsave As System.Windows.Forms.Button
    Friend WithEvents cmdclose As System.Windows.Forms.Button
End Class
