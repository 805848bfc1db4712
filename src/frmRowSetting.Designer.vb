<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRowSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRowSetting))
        Me.cmdclose = New System.Windows.Forms.Button
        Me.cmdsave = New System.Windows.Forms.Button
        Me.lstselected = New System.Windows.Forms.ListBox
        Me.lsttotal = New System.Windows.Forms.ListBox
        Me.cmdaddall = New System.Windows.Forms.Button
        Me.cmdadd = New System.Windows.Forms.Button
        Me.cmdremove = New System.Windows.Forms.Button
        Me.cmdremoveall = New System.Windows.Forms.Button
        Me.cmddown = New System.Windows.Forms.Button
        Me.cmdup = New System.Windows.Forms.Button
        Me.AllItemsLabel = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbindex = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmddisplay = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmdclose
        '
        Me.cmdclose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkKhaki
        Me.cmdclose.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdclose.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdclose.Location = New System.Drawing.Point(364, 310)
        Me.cmdclose.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.cmdclose.Name = "cmdclose"
        Me.cmdclose.Size = New System.Drawing.Size(83, 29)
        Me.cmdclose.TabIndex = 6
        Me.cmdclose.Text = "Close"
        '
        'cmdsave
        '
        Me.cmdsave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkKhaki
        Me.cmdsave.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdsave.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdsave.Location = New System.Drawing.Point(85, 310)
        Me.cmdsave.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.cmdsave.Name = "cmdsave"
        Me.cmdsave.Size = New System.Drawing.Size(83, 29)
        Me.cmdsave.TabIndex = 5
        Me.cmdsave.Text = "Save"
        '
        'lstselected
        '
        Me.lstselected.FormattingEnabled = True
        Me.lstselected.Location = New System.Drawing.Point(283, 80)
        Me.lstselected.Name = "lstselected"
        Me.lstselected.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstselected.Size = New System.Drawing.Size(174, 225)
        Me.lstselected.TabIndex = 7
        '
        'lsttotal
        '
        Me.lsttotal.FormattingEnabled = True
        Me.lsttotal.Location = New System.Drawing.Point(14, 80)
        Me.lsttotal.Name = "lsttotal"
        Me.lsttotal.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lsttotal.Size = New System.Drawing.Size(169, 225)
        Me.lsttotal.TabIndex = 8
        '
        'cmdaddall
        '
        Me.cmdaddall.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdaddall.ForeColor = System.Drawing.Color.Purple
        Me.cmdaddall.Location = New System.Drawing.Point(188, 150)
        Me.cmdaddall.Name = "cmdaddall"
        Me.cmdaddall.Size = New System.Drawing.Size(92, 23)
        Me.cmdaddall.TabIndex = 10
        Me.cmdaddall.Text = "Add All"
        Me.cmdaddall.UseVisualStyleBackColor = True
        '
        'cmdadd
        '
        Me.cmdadd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdadd.ForeColor = System.Drawing.Color.Purple
        Me.cmdadd.Location = New System.Drawing.Point(188, 107)
        Me.cmdadd.Name = "cmdadd"
        Me.cmdadd.Size = New System.Drawing.Size(92, 23)
        Me.cmdadd.TabIndex = 9
        Me.cmdadd.Text = "Add"
        Me.cmdadd.UseVisualStyleBackColor = True
        '
        'cmdremove
        '
        Me.cmdremove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdremove.ForeColor = System.Drawing.Color.Purple
        Me.cmdremove.Location = New System.Drawing.Point(188, 193)
        Me.cmdremove.Name = "cmdremove"
        Me.cmdremove.Size = New System.Drawing.Size(92, 23)
        Me.cmdremove.TabIndex = 11
        Me.cmdremove.Text = "Remove"
        Me.cmdremove.UseVisualStyleBackColor = True
        '
        'cmdremoveall
        '
        Me.cmdremoveall.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdremoveall.ForeColor = System.Drawing.Color.Purple
        Me.cmdremoveall.Location = New System.Drawing.Point(188, 236)
        Me.cmdremoveall.Name = "cmdremoveall"
        Me.cmdremoveall.Size = New System.Drawing.Size(92, 40)
        Me.cmdremoveall.TabIndex = 12
        Me.cmdremoveall.Text = "Remove All"
        Me.cmdremoveall.UseVisualStyleBackColor = True
        '
        'cmddown
        '
        Me.cmddown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmddown.ForeColor = System.Drawing.Color.Purple
        Me.cmddown.Location = New System.Drawing.Point(463, 183)
        Me.cmddown.Name = "cmddown"
        Me.cmddown.Size = New System.Drawing.Size(74, 21)
        Me.cmddown.TabIndex = 304
        Me.cmddown.Text = "Move Down"
        '
        'cmdup
        '
        Me.cmdup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdup.ForeColor = System.Drawing.Color.Purple
        Me.cmdup.Location = New System.Drawing.Point(463, 156)
        Me.cmdup.Name = "cmdup"
        Me.cmdup.Size = New System.Drawing.Size(65, 21)
        Me.cmdup.TabIndex = 303
        Me.cmdup.Text = "Move Up"
        '
        'AllItemsLabel
        '
        Me.AllItemsLabel.AutoSize = True
        Me.AllItemsLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AllItemsLabel.ForeColor = System.Drawing.Color.Firebrick
        Me.AllItemsLabel.Location = New System.Drawing.Point(16, 57)
        Me.AllItemsLabel.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.AllItemsLabel.Name = "AllItemsLabel"
        Me.AllItemsLabel.Size = New System.Drawing.Size(72, 18)
        Me.AllItemsLabel.TabIndex = 305
        Me.AllItemsLabel.Text = "All Items"
        Me.AllItemsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Firebrick
        Me.Label1.Location = New System.Drawing.Point(279, 57)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 18)
        Me.Label1.TabIndex = 306
        Me.Label1.Text = "Selecter Items"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbindex
        '
        Me.cmbindex.FormattingEnabled = True
        Me.cmbindex.Location = New System.Drawing.Point(126, 22)
        Me.cmbindex.Name = "cmbindex"
        Me.cmbindex.Size = New System.Drawing.Size(121, 21)
        Me.cmbindex.TabIndex = 307
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(74, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 16)
        Me.Label2.TabIndex = 308
        Me.Label2.Text = "Index :"
        '
        'cmddisplay
        '
        Me.cmddisplay.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkKhaki
        Me.cmddisplay.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmddisplay.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmddisplay.Location = New System.Drawing.Point(264, 17)
        Me.cmddisplay.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.cmddisplay.Name = "cmddisplay"
        Me.cmddisplay.Size = New System.Drawing.Size(83, 29)
        Me.cmddisplay.TabIndex = 309
        Me.cmddisplay.Text = "Display"
        '
        'frmRowSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(547, 351)
        Me.Controls.Add(Me.cmddisplay)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbindex)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.AllItemsLabel)
        Me.Controls.Add(Me.cmddown)
        Me.Controls.Add(Me.cmdup)
        Me.Controls.Add(Me.cmdaddall)
        Me.Controls.Add(Me.cmdadd)
        Me.Controls.Add(Me.cmdremove)
        Me.Controls.Add(Me.cmdremoveall)
        Me.Controls.Add(Me.lsttotal)
        Me.Controls.Add(Me.lstselected)
        Me.Controls.Add(Me.cmdclose)
        Me.Controls.Add(Me.cmdsave)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRowSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Item Sequence Setting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdclose As System.Windows.Forms.Button
    Friend WithEvents cmdsave As System.Windows.Forms.Button
    Friend WithEvents lstselected As System.Windows.Forms.ListBox
    Friend WithEvents lsttotal As System.Windows.Forms.ListBox
    Friend WithEvents cmdaddall As System.Windows.Forms.Button
    Friend WithEvents cmdadd As System.Windows.Forms.Button
    Friend WithEvents cmdremove As System.Windows.Forms.Button
    Friend WithEvents cmdremoveall As System.Windows.Forms.Button
    Friend WithEvents cmddown As System.Windows.Forms.Button
    Friend WithEvents cmdup As System.Windows.Forms.Button
    Friend WithEvents AllItemsLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbindex As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmddisplay As System.Windows.Forms.Button
End Class
