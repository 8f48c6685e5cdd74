Partial Class frmName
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
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents btnEnter As System.Windows.Forms.Button
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents cboName As System.Windows.Forms.ComboBox
    Friend WithEvents btnUser As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtName = New System.Windows.Forms.TextBox
        Me.btnEnter = New System.Windows.Forms.Button
        Me.lblName = New System.Windows.Forms.Label
        Me.cboName = New System.Windows.Forms.ComboBox
        Me.btnUser = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(8, 24)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(232, 20)
        Me.txtName.TabIndex = 0
        Me.txtName.Text = ""
        '
        'btnEnter
        '
        Me.btnEnter.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnEnter.Location = New System.Drawing.Point(80, 88)
        Me.btnEnter.Name = "btnEnter"
        Me.btnEnter.Size = New System.Drawing.Size(88, 32)
        Me.btnEnter.TabIndex = 1
        Me.btnEnter.Text = "OK"
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(12, 8)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(160, 16)
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "What is your kennel name?"
        '
        'cboName
        '
        Me.cboName.Location = New System.Drawing.Point(8, 24)
        Me.cboName.Name = "cboName"
        Me.cboName.Size = New System.Drawing.Size(232, 21)
        Me.cboName.TabIndex = 3
        '
        'btnUser
        '
        Me.btnUser.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUser.Location = New System.Drawing.Point(12, 56)
        Me.btnUser.Name = "btnUser"
        Me.btnUser.Size = New System.Drawing.Size(224, 28)
        Me.btnUser.TabIndex = 4
        Me.btnUser.Text = "I am not a new user"
        '
        'frmName
        '
        Me.AcceptButton = Me.btnEnter
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(248, 126)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnUser)
        Me.Controls.Add(Me.cboName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.btnEnter)
        Me.Controls.Add(Me.txtName)
        Me.Name = "frmName"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kennel Tracker"
        Me.ResumeLayout(False)

    End Sub

End Class
