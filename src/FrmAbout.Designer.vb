<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not (components Is Nothing) Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCreated = New System.Windows.Forms.Label()
        Me.lblLastBuildDate = New System.Windows.Forms.Label()
        Me.lblVersion30 = New System.Windows.Forms.Label()
        Me.lblMinebex = New System.Windows.Forms.Label()
        Me.lblwwwSynolixcom = New System.Windows.Forms.Label()
        Me.lblSynolix = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'lblCreated
        '
        Me.lblCreated.AutoSize = True
        Me.lblCreated.BackColor = System.Drawing.Color.Transparent
        Me.lblCreated.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreated.ForeColor = System.Drawing.Color.Peru
        Me.lblCreated.Location = New System.Drawing.Point(209, 168)
        Me.lblCreated.Name = "lblCreated"
        Me.lblCreated.Size = New System.Drawing.Size(167, 22)
        Me.lblCreated.TabIndex = 0
        Me.lblCreated.Text = "Created Date Time"
        '
        'lblLastBuildDate
        '
        Me.lblLastBuildDate.AutoSize = True
        Me.lblLastBuildDate.BackColor = System.Drawing.Color.Transparent
        Me.lblLastBuildDate.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastBuildDate.ForeColor = System.Drawing.Color.Peru
        Me.lblLastBuildDate.Location = New System.Drawing.Point(238, 139)
        Me.lblLastBuildDate.Name = "lblLastBuildDate"
        Me.lblLastBuildDate.Size = New System.Drawing.Size(102, 22)
        Me.lblLastBuildDate.TabIndex = 1
        Me.lblLastBuildDate.Text = "Build Date:"
        '
        'lblVersion30
        '
        Me.lblVersion30.AutoSize = True
        Me.lblVersion30.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion30.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion30.ForeColor = System.Drawing.Color.Peru
        Me.lblVersion30.Location = New System.Drawing.Point(220, 197)
        Me.lblVersion30.Name = "lblVersion30"
        Me.lblVersion30.Size = New System.Drawing.Size(144, 22)
        Me.lblVersion30.TabIndex = 2
        Me.lblVersion30.Text = "Free Version 3.0"
        '
        'lblMinebex
        '
        Me.lblMinebex.AutoSize = True
        Me.lblMinebex.BackColor = System.Drawing.Color.Transparent
        Me.lblMinebex.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinebex.ForeColor = System.Drawing.Color.Peru
        Me.lblMinebex.Location = New System.Drawing.Point(205, 110)
        Me.lblMinebex.Name = "lblMinebex"
        Me.lblMinebex.Size = New System.Drawing.Size(195, 22)
        Me.lblMinebex.TabIndex = 3
        Me.lblMinebex.Text = "contact@mail.example"
        '
        'lblwwwSynolixcom
        '
        Me.lblwwwSynolixcom.AutoSize = True
        Me.lblwwwSynolixcom.BackColor = System.Drawing.Color.Transparent
        Me.lblwwwSynolixcom.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwwwSynolixcom.ForeColor = System.Drawing.Color.Peru
        Me.lblwwwSynolixcom.Location = New System.Drawing.Point(182, 71)
        Me.lblwwwSynolixcom.Name = "lblwwwSynolixcom"
        Me.lblwwwSynolixcom.Size = New System.Drawing.Size(244, 31)
        Me.lblwwwSynolixcom.TabIndex = 4
        Me.lblwwwSynolixcom.Text = "www.synolix.example"
        '
        'lblSynolix
        '
        Me.lblSynolix.AutoSize = True
        Me.lblSynolix.BackColor = System.Drawing.Color.Transparent
        Me.lblSynolix.Font = New System.Drawing.Font("Times New Roman", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSynolix.ForeColor = System.Drawing.Color.Peru
        Me.lblSynolix.Location = New System.Drawing.Point(143, 1)
        Me.lblSynolix.Name = "lblSynolix"
        Me.lblSynolix.Size = New System.Drawing.Size(331, 73)
        Me.lblSynolix.TabIndex = 5
        Me.lblSynolix.Text = "SynoLix"
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyright.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.ForeColor = System.Drawing.Color.Peru
        Me.lblCopyright.Location = New System.Drawing.Point(86, 283)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(469, 24)
        Me.lblCopyright.TabIndex = 6
        Me.lblCopyright.Text = "© Copyright 2012, 2013 By Synolix Color Master"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Location = New System.Drawing.Point(196, 240)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Text = "http://www.synolix.example"
        '
        'FrmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.SynoLix.My.Resources.Resources.About
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(640, 316)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.lblSynolix)
        Me.Controls.Add(Me.lblwwwSynolixcom)
        Me.Controls.Add(Me.lblMinebex)
        Me.Controls.Add(Me.lblVersion30)
        Me.Controls.Add(Me.lblLastBuildDate)
        Me.Controls.Add(Me.lblCreated)
        Me.Font = New System.Drawing.Font("Times New Roman", 15.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.MaximumSize = New System.Drawing.Size(640, 316)
        Me.MinimumSize = New System.Drawing.Size(640, 316)
        Me.Name = "FrmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblCreated As System.Windows.Forms.Label
    Friend WithEvents lblLastBuildDate As System.Windows.Forms.Label
    Friend WithEvents lblVersion30 As System.Windows.Forms.Label
    Friend WithEvents lblMinebex As System.Windows.Forms.Label
    Friend WithEvents lblwwwSynolixcom As System.Windows.Forms.Label
    Friend WithEvents lblSynolix As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
End Class
