Partial Class Form1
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
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtBody As System.Windows.Forms.TextBox
    Friend WithEvents cmdGoAsync As System.Windows.Forms.Button
    Friend WithEvents cmdGoSync As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtBody = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.cmdGoSync = New System.Windows.Forms.Button
        Me.cmdGoAsync = New System.Windows.Forms.Button
        Me.lblAddress = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtBody
        '
        Me.txtBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBody.Location = New System.Drawing.Point(10, 30)
        Me.txtBody.Multiline = True
        Me.txtBody.Name = "txtBody"
        Me.txtBody.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBody.Size = New System.Drawing.Size(588, 93)
        Me.txtBody.TabIndex = 2
        Me.txtBody.Text = ""
        '
        'txtAddress
        '
        Me.txtAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress.Location = New System.Drawing.Point(64, 4)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(392, 20)
        Me.txtAddress.TabIndex = 1
        Me.txtAddress.Text = "http://www.microsoft.com"
        '
        'cmdGoSync
        '
        Me.cmdGoSync.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdGoSync.Location = New System.Drawing.Point(464, 4)
        Me.cmdGoSync.Name = "cmdGoSync"
        Me.cmdGoSync.Size = New System.Drawing.Size(64, 20)
        Me.cmdGoSync.TabIndex = 3
        Me.cmdGoSync.Text = "Sync"
        '
        'cmdGoAsync
        '
        Me.cmdGoAsync.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdGoAsync.Location = New System.Drawing.Point(534, 4)
        Me.cmdGoAsync.Name = "cmdGoAsync"
        Me.cmdGoAsync.Size = New System.Drawing.Size(64, 20)
        Me.cmdGoAsync.TabIndex = 3
        Me.cmdGoAsync.Text = "Async"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(8, 8)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(49, 13)
        Me.lblAddress.TabIndex = 0
        Me.lblAddress.Text = "Address:"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(608, 133)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmdGoSync, Me.cmdGoAsync, Me.txtBody, Me.lblAddress, Me.txtAddress})
        Me.DockPadding.Bottom = 10
        Me.DockPadding.Left = 10
        Me.DockPadding.Right = 10
        Me.DockPadding.Top = 30
        Me.MaximumSize = New System.Drawing.Size(616, 10000)
        Me.MinimumSize = New System.Drawing.Size(616, 0)
        Me.Name = "Form1"
        Me.Text = "Synchronous Web Request"
        Me.ResumeLayout(False)

    End Sub

End Class
