''' <summary>
''' About box: the constructor puts InfoSoftware in the info label and shows the demo line only when
''' demo is set; OK or Enter returns DialogResult.OK.
''' </summary>
Public Class fAbout
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.lInfo.Text = InfoSoftware
        Me.lDemo.Visible = demo
    End Sub

    Friend WithEvents lName As System.Windows.Forms.Label
    Friend WithEvents lInfo As System.Windows.Forms.Label
    Friend WithEvents lDemo As System.Windows.Forms.Label
    Friend WithEvents bOK As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lName = New System.Windows.Forms.Label()
        Me.lInfo = New System.Windows.Forms.Label()
        Me.lDemo = New System.Windows.Forms.Label()
        Me.bOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lName
        '
        Me.lName.Font = New System.Drawing.Font("Arial", 14, System.Drawing.FontStyle.Bold)
        Me.lName.Location = New System.Drawing.Point(8, 8)
        Me.lName.Name = "lName"
        Me.lName.Size = New System.Drawing.Size(344, 24)
        Me.lName.TabIndex = 0
        Me.lName.Text = "peldaNia"
        '
        'lInfo
        '
        Me.lInfo.Location = New System.Drawing.Point(8, 40)
        Me.lInfo.Name = "lInfo"
        Me.lInfo.Size = New System.Drawing.Size(344, 32)
        Me.lInfo.TabIndex = 1
        '
        'lDemo
        '
        Me.lDemo.Location = New System.Drawing.Point(8, 72)
        Me.lDemo.Name = "lDemo"
        Me.lDemo.Size = New System.Drawing.Size(344, 16)
        Me.lDemo.TabIndex = 2
        Me.lDemo.Text = "This is the demo version."
        '
        'bOK
        '
        Me.bOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bOK.Location = New System.Drawing.Point(144, 96)
        Me.bOK.Name = "bOK"
        Me.bOK.TabIndex = 3
        Me.bOK.Text = "OK"
        '
        'fAbout
        '
        Me.AcceptButton = Me.bOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(360, 128)
        Me.Controls.Add(Me.lName)
        Me.Controls.Add(Me.lInfo)
        Me.Controls.Add(Me.lDemo)
        Me.Controls.Add(Me.bOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.ResumeLayout(False)

    End Sub

End Class
