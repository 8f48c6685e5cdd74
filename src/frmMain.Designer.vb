Option Strict On
Option Explicit On 

Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblKennelName As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNew As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents fntMain As System.Windows.Forms.FontDialog
    Friend WithEvents mnuFont As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBackColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuForeColor As System.Windows.Forms.MenuItem
    Friend WithEvents clrBackMain As System.Windows.Forms.ColorDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents clrForeMain As System.Windows.Forms.ColorDialog
    Friend WithEvents TipMain As System.Windows.Forms.ToolTip
    Friend WithEvents mnuTips As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDefaults As System.Windows.Forms.MenuItem
    Friend WithEvents tmrMain As System.Windows.Forms.Timer
    Friend WithEvents mnuSettings As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblKennelName = New System.Windows.Forms.Label()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.mnuMain = New System.Windows.Forms.MainMenu()
        Me.mnuFile = New System.Windows.Forms.MenuItem()
        Me.mnuNew = New System.Windows.Forms.MenuItem()
        Me.mnuView = New System.Windows.Forms.MenuItem()
        Me.mnuExit = New System.Windows.Forms.MenuItem()
        Me.mnuOptions = New System.Windows.Forms.MenuItem()
        Me.mnuFont = New System.Windows.Forms.MenuItem()
        Me.mnuBackColor = New System.Windows.Forms.MenuItem()
        Me.mnuForeColor = New System.Windows.Forms.MenuItem()
        Me.mnuTips = New System.Windows.Forms.MenuItem()
        Me.mnuDefaults = New System.Windows.Forms.MenuItem()
        Me.mnuSettings = New System.Windows.Forms.MenuItem()
        Me.mnuHelp = New System.Windows.Forms.MenuItem()
        Me.mnuAbout = New System.Windows.Forms.MenuItem()
        Me.fntMain = New System.Windows.Forms.FontDialog()
        Me.clrBackMain = New System.Windows.Forms.ColorDialog()
        Me.clrForeMain = New System.Windows.Forms.ColorDialog()
        Me.TipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblDate = New System.Windows.Forms.Label()
        Me.tmrMain = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblKennelName
        '
        Me.lblKennelName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKennelName.Location = New System.Drawing.Point(8, 8)
        Me.lblKennelName.Name = "lblKennelName"
        Me.lblKennelName.Size = New System.Drawing.Size(168, 20)
        Me.lblKennelName.TabIndex = 0
        Me.lblKennelName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnNew
        '
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Location = New System.Drawing.Point(160, 56)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(96, 32)
        Me.btnNew.TabIndex = 1
        Me.btnNew.Text = "New Dog"
        Me.TipMain.SetToolTip(Me.btnNew, "Click here to add a dog to your kennel")
        '
        'btnView
        '
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.Location = New System.Drawing.Point(160, 120)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(96, 32)
        Me.btnView.TabIndex = 2
        Me.btnView.Text = "View Dogs"
        Me.TipMain.SetToolTip(Me.btnView, "Click here to view all the dogs in your kennel")
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Location = New System.Drawing.Point(160, 184)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(96, 32)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "Exit"
        Me.TipMain.SetToolTip(Me.btnExit, "Click here to exit the program")
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuOptions, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNew, Me.mnuView, Me.mnuExit})
        Me.mnuFile.Text = "File"
        '
        'mnuNew
        '
        Me.mnuNew.Index = 0
        Me.mnuNew.Text = "New Dog"
        '
        'mnuView
        '
        Me.mnuView.Index = 1
        Me.mnuView.Text = "View Dogs"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 2
        Me.mnuExit.Text = "Exit"
        '
        'mnuOptions
        '
        Me.mnuOptions.Index = 1
        Me.mnuOptions.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFont, Me.mnuBackColor, Me.mnuForeColor, Me.mnuTips, Me.mnuDefaults, Me.mnuSettings})
        Me.mnuOptions.Text = "Options"
        '
        'mnuFont
        '
        Me.mnuFont.Index = 0
        Me.mnuFont.Text = "Font"
        '
        'mnuBackColor
        '
        Me.mnuBackColor.Index = 1
        Me.mnuBackColor.Text = "Back Color"
        '
        'mnuForeColor
        '
        Me.mnuForeColor.Index = 2
        Me.mnuForeColor.Text = "Fore Color"
        '
        'mnuTips
        '
        Me.mnuTips.Checked = True
        Me.mnuTips.Index = 3
        Me.mnuTips.Text = "Tooltips"
        '
        'mnuDefaults
        '
        Me.mnuDefaults.Index = 4
        Me.mnuDefaults.Text = "Defaults"
        '
        'mnuSettings
        '
        Me.mnuSettings.Index = 5
        Me.mnuSettings.Text = "Save Settings"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 2
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAbout})
        Me.mnuHelp.Text = "Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 0
        Me.mnuAbout.Text = "About"
        '
        'lblDate
        '
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate.Location = New System.Drawing.Point(8, 208)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(136, 16)
        Me.lblDate.TabIndex = 4
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrMain
        '
        Me.tmrMain.Enabled = True
        Me.tmrMain.Interval = 500
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 24)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "CHANGE THIS!!"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(264, 226)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.lblDate, Me.btnView, Me.btnNew, Me.lblKennelName, Me.btnExit})
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain
        Me.Name = "frmMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmMain"
        Me.ResumeLayout(False)

    End Sub

End Class
