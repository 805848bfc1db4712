<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDIMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIMain))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PrintPreviewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.lblconnection = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblval1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblval2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.lbldate = New System.Windows.Forms.ToolStripStatusLabel
        Me.lbltime = New System.Windows.Forms.ToolStripStatusLabel
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuconnect = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuexit = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnumarketwatch = New System.Windows.Forms.ToolStripMenuItem
        Me.mnusmall = New System.Windows.Forms.ToolStripMenuItem
        Me.mnucostingrate = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuaboutus = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.mnuBhav = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuhajir = New System.Windows.Forms.ToolStripMenuItem
        Me.mnubazaar = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAlerts = New System.Windows.Forms.ToolStripMenuItem
        Me.mnualert = New System.Windows.Forms.ToolStripMenuItem
        Me.mnualertsmall = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnurows = New System.Windows.Forms.ToolStripMenuItem
        Me.mnucolumns = New System.Windows.Forms.ToolStripMenuItem
        Me.mnufont = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuforecolor = New System.Windows.Forms.ToolStripMenuItem
        Me.mnubackcolor = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuhigh = New System.Windows.Forms.ToolStripMenuItem
        Me.mnulow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuforehigh = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuforelow = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuchangepassword = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdok1 = New System.Windows.Forms.Button
        Me.chklst1 = New System.Windows.Forms.CheckedListBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblval3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblval4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblval5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblval7 = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblval6 = New System.Windows.Forms.ToolStripStatusLabel
        Me.mnuindexview = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ToolStripSeparator1, Me.PrintToolStripButton, Me.PrintPreviewToolStripButton, Me.ToolStripSeparator2, Me.HelpToolStripButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1028, 25)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        Me.ToolStrip.Visible = False
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "New"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "Open"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = "Print"
        '
        'PrintPreviewToolStripButton
        '
        Me.PrintPreviewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintPreviewToolStripButton.Image = CType(resources.GetObject("PrintPreviewToolStripButton.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintPreviewToolStripButton.Name = "PrintPreviewToolStripButton"
        Me.PrintPreviewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintPreviewToolStripButton.Text = "Print Preview"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "Help"
        '
        'StatusStrip
        '
        Me.StatusStrip.AutoSize = False
        Me.StatusStrip.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblconnection, Me.lblval1, Me.lblval2, Me.lbldate, Me.lbltime})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 534)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1028, 30)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'lblconnection
        '
        Me.lblconnection.AutoSize = False
        Me.lblconnection.ForeColor = System.Drawing.Color.Purple
        Me.lblconnection.Name = "lblconnection"
        Me.lblconnection.Size = New System.Drawing.Size(150, 25)
        Me.lblconnection.Text = "Not Connected"
        '
        'lblval1
        '
        Me.lblval1.AutoSize = False
        Me.lblval1.ForeColor = System.Drawing.Color.Purple
        Me.lblval1.Name = "lblval1"
        Me.lblval1.Size = New System.Drawing.Size(200, 25)
        '
        'lblval2
        '
        Me.lblval2.AutoSize = False
        Me.lblval2.ForeColor = System.Drawing.Color.Purple
        Me.lblval2.Name = "lblval2"
        Me.lblval2.Size = New System.Drawing.Size(200, 25)
        '
        'lbldate
        '
        Me.lbldate.AutoSize = False
        Me.lbldate.ForeColor = System.Drawing.Color.Purple
        Me.lbldate.Name = "lbldate"
        Me.lbldate.Size = New System.Drawing.Size(200, 25)
        Me.lbldate.Text = "Date---"
        '
        'lbltime
        '
        Me.lbltime.AutoSize = False
        Me.lbltime.ForeColor = System.Drawing.Color.Purple
        Me.lbltime.Name = "lbltime"
        Me.lbltime.Size = New System.Drawing.Size(200, 25)
        Me.lbltime.Text = "Time---"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuconnect, Me.mnuexit})
        Me.FileMenu.ForeColor = System.Drawing.Color.DarkBlue
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(61, 22)
        Me.FileMenu.Text = "Login"
        '
        'mnuconnect
        '
        Me.mnuconnect.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnuconnect.Name = "mnuconnect"
        Me.mnuconnect.Size = New System.Drawing.Size(136, 22)
        Me.mnuconnect.Text = "&Connect"
        '
        'mnuexit
        '
        Me.mnuexit.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnuexit.Name = "mnuexit"
        Me.mnuexit.Size = New System.Drawing.Size(136, 22)
        Me.mnuexit.Text = "E&xit"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnumarketwatch, Me.mnusmall, Me.mnucostingrate})
        Me.ViewMenu.ForeColor = System.Drawing.Color.DarkBlue
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(73, 22)
        Me.ViewMenu.Text = "Market"
        '
        'mnumarketwatch
        '
        Me.mnumarketwatch.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnumarketwatch.Name = "mnumarketwatch"
        Me.mnumarketwatch.Size = New System.Drawing.Size(229, 22)
        Me.mnumarketwatch.Text = "&MarketWatch"
        '
        'mnusmall
        '
        Me.mnusmall.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnusmall.Name = "mnusmall"
        Me.mnusmall.Size = New System.Drawing.Size(229, 22)
        Me.mnusmall.Text = "Small View"
        '
        'mnucostingrate
        '
        Me.mnucostingrate.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnucostingrate.Name = "mnucostingrate"
        Me.mnucostingrate.Size = New System.Drawing.Size(229, 22)
        Me.mnucostingrate.Text = "Costing Rate Setting"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuaboutus})
        Me.HelpMenu.ForeColor = System.Drawing.Color.DarkBlue
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(54, 22)
        Me.HelpMenu.Text = "&Help"
        '
        'mnuaboutus
        '
        Me.mnuaboutus.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnuaboutus.Name = "mnuaboutus"
        Me.mnuaboutus.Size = New System.Drawing.Size(142, 22)
        Me.mnuaboutus.Text = "&About Us"
        '
        'MenuStrip
        '
        Me.MenuStrip.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.ViewMenu, Me.mnuBhav, Me.mnuAlerts, Me.SettingsMenu, Me.mnuindexview, Me.mnuchangepassword, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1028, 26)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'mnuBhav
        '
        Me.mnuBhav.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuhajir, Me.mnubazaar})
        Me.mnuBhav.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnuBhav.Name = "mnuBhav"
        Me.mnuBhav.Size = New System.Drawing.Size(57, 22)
        Me.mnuBhav.Text = "Bhav"
        '
        'mnuhajir
        '
        Me.mnuhajir.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnuhajir.Name = "mnuhajir"
        Me.mnuhajir.Size = New System.Drawing.Size(169, 22)
        Me.mnuhajir.Text = "Hajir Bhav"
        '
        'mnubazaar
        '
        Me.mnubazaar.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnubazaar.Name = "mnubazaar"
        Me.mnubazaar.Size = New System.Drawing.Size(169, 22)
        Me.mnubazaar.Text = "Bazaar Bhav"
        '
        'mnuAlerts
        '
        Me.mnuAlerts.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnualert, Me.mnualertsmall})
        Me.mnuAlerts.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnuAlerts.Name = "mnuAlerts"
        Me.mnuAlerts.Size = New System.Drawing.Size(65, 22)
        Me.mnuAlerts.Text = "Alerts"
        '
        'mnualert
        '
        Me.mnualert.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnualert.Name = "mnualert"
        Me.mnualert.Size = New System.Drawing.Size(236, 22)
        Me.mnualert.Text = "Alert Messages"
        '
        'mnualertsmall
        '
        Me.mnualertsmall.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnualertsmall.Name = "mnualertsmall"
        Me.mnualertsmall.Size = New System.Drawing.Size(236, 22)
        Me.mnualertsmall.Text = "Alert Messages Small"
        '
        'SettingsMenu
        '
        Me.SettingsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnurows, Me.mnucolumns, Me.mnufont, Me.mnuforecolor, Me.mnubackcolor, Me.mnuhigh, Me.mnulow, Me.mnuforehigh, Me.mnuforelow, Me.ToolStripMenuItem1})
        Me.SettingsMenu.ForeColor = System.Drawing.Color.DarkBlue
        Me.SettingsMenu.Name = "SettingsMenu"
        Me.SettingsMenu.Size = New System.Drawing.Size(82, 22)
        Me.SettingsMenu.Text = "Se&ttings"
        '
        'mnurows
        '
        Me.mnurows.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnurows.Name = "mnurows"
        Me.mnurows.Size = New System.Drawing.Size(280, 22)
        Me.mnurows.Text = "Select Scripts"
        '
        'mnucolumns
        '
        Me.mnucolumns.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnucolumns.Name = "mnucolumns"
        Me.mnucolumns.Size = New System.Drawing.Size(280, 22)
        Me.mnucolumns.Text = "Select Col&umns"
        '
        'mnufont
        '
        Me.mnufont.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnufont.Name = "mnufont"
        Me.mnufont.Size = New System.Drawing.Size(280, 22)
        Me.mnufont.Text = "F&ont"
        '
        'mnuforecolor
        '
        Me.mnuforecolor.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnuforecolor.Name = "mnuforecolor"
        Me.mnuforecolor.Size = New System.Drawing.Size(280, 22)
        Me.mnuforecolor.Text = "Fo&reColor"
        '
        'mnubackcolor
        '
        Me.mnubackcolor.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnubackcolor.Name = "mnubackcolor"
        Me.mnubackcolor.Size = New System.Drawing.Size(280, 22)
        Me.mnubackcolor.Text = "&BackColor"
        '
        'mnuhigh
        '
        Me.mnuhigh.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnuhigh.Name = "mnuhigh"
        Me.mnuhigh.Size = New System.Drawing.Size(280, 22)
        Me.mnuhigh.Text = "HighLight - Back &High Color"
        '
        'mnulow
        '
        Me.mnulow.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnulow.Name = "mnulow"
        Me.mnulow.Size = New System.Drawing.Size(280, 22)
        Me.mnulow.Text = "HighLight - Back &Low Color"
        '
        'mnuforehigh
        '
        Me.mnuforehigh.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnuforehigh.Name = "mnuforehigh"
        Me.mnuforehigh.Size = New System.Drawing.Size(280, 22)
        Me.mnuforehigh.Text = "HighLight - Fore High Color"
        '
        'mnuforelow
        '
        Me.mnuforelow.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnuforelow.Name = "mnuforelow"
        Me.mnuforelow.Size = New System.Drawing.Size(280, 22)
        Me.mnuforelow.Text = "HighLight - Fore Low Color"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(280, 22)
        '
        'mnuchangepassword
        '
        Me.mnuchangepassword.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnuchangepassword.Name = "mnuchangepassword"
        Me.mnuchangepassword.Size = New System.Drawing.Size(152, 22)
        Me.mnuchangepassword.Text = "Change Password"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1500
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Lavender
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cmdok1)
        Me.Panel1.Controls.Add(Me.chklst1)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(345, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(333, 378)
        Me.Panel1.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Firebrick
        Me.Label1.Location = New System.Drawing.Point(126, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 18)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "label1"
        '
        'cmdok1
        '
        Me.cmdok1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkKhaki
        Me.cmdok1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdok1.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdok1.Location = New System.Drawing.Point(126, 338)
        Me.cmdok1.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.cmdok1.Name = "cmdok1"
        Me.cmdok1.Size = New System.Drawing.Size(83, 29)
        Me.cmdok1.TabIndex = 4
        Me.cmdok1.Text = "Ok"
        '
        'chklst1
        '
        Me.chklst1.CheckOnClick = True
        Me.chklst1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chklst1.FormattingEnabled = True
        Me.chklst1.Location = New System.Drawing.Point(43, 55)
        Me.chklst1.Name = "chklst1"
        Me.chklst1.Size = New System.Drawing.Size(244, 277)
        Me.chklst1.TabIndex = 0
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatusStrip1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblval3, Me.lblval4, Me.lblval5, Me.lblval7, Me.lblval6})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 26)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1028, 30)
        Me.StatusStrip1.TabIndex = 11
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblval3
        '
        Me.lblval3.AutoSize = False
        Me.lblval3.ForeColor = System.Drawing.Color.Purple
        Me.lblval3.Name = "lblval3"
        Me.lblval3.Size = New System.Drawing.Size(200, 25)
        '
        'lblval4
        '
        Me.lblval4.AutoSize = False
        Me.lblval4.ForeColor = System.Drawing.Color.Purple
        Me.lblval4.Name = "lblval4"
        Me.lblval4.Size = New System.Drawing.Size(200, 25)
        '
        'lblval5
        '
        Me.lblval5.AutoSize = False
        Me.lblval5.ForeColor = System.Drawing.Color.Purple
        Me.lblval5.Name = "lblval5"
        Me.lblval5.Size = New System.Drawing.Size(200, 25)
        '
        'lblval7
        '
        Me.lblval7.AutoSize = False
        Me.lblval7.ForeColor = System.Drawing.Color.Purple
        Me.lblval7.Name = "lblval7"
        Me.lblval7.Size = New System.Drawing.Size(200, 25)
        '
        'lblval6
        '
        Me.lblval6.AutoSize = False
        Me.lblval6.ForeColor = System.Drawing.Color.Purple
        Me.lblval6.Name = "lblval6"
        Me.lblval6.Size = New System.Drawing.Size(200, 25)
        '
        'mnuindexview
        '
        Me.mnuindexview.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnuindexview.Name = "mnuindexview"
        Me.mnuindexview.Size = New System.Drawing.Size(104, 22)
        Me.mnuindexview.Text = "Index View"
        '
        'MDIMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 564)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MDIMain"
        Me.Text = "Lorlenor Live View"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintPreviewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblconnection As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lbldate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbltime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuconnect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuexit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnumarketwatch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuaboutus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SettingsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuforecolor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnubackcolor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuhigh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnulow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnufont As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents mnucolumns As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chklst1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdok1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mnuforehigh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuforelow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnucostingrate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblval1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblval2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblval3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblval4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblval5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblval6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblval7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnusmall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBhav As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuhajir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnubazaar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAlerts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnualert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnualertsmall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnurows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuchangepassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuindexview As System.Windows.Forms.ToolStripMenuItem

End Class
