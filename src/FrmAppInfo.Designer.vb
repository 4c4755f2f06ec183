<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAppInfo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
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
        Me.lAppName = New System.Windows.Forms.Label()
        Me.lAppVersion = New System.Windows.Forms.Label()
        Me.lAppPath = New System.Windows.Forms.Label()
        Me.lSearchDataPath = New System.Windows.Forms.Label()
        Me.lCurrentCulture = New System.Windows.Forms.Label()
        Me.lLanguagesInstalled = New System.Windows.Forms.Label()
        Me.lAppDataPath = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lAppName
        '
        Me.lAppName.AutoSize = True
        Me.lAppName.Location = New System.Drawing.Point(22, 8)
        Me.lAppName.Name = "lAppName"
        Me.lAppName.Size = New System.Drawing.Size(144, 21)
        Me.lAppName.TabIndex = 0
        Me.lAppName.Text = "Application Name"
        '
        'lAppVersion
        '
        Me.lAppVersion.AutoSize = True
        Me.lAppVersion.Location = New System.Drawing.Point(23, 37)
        Me.lAppVersion.Name = "lAppVersion"
        Me.lAppVersion.Size = New System.Drawing.Size(157, 21)
        Me.lAppVersion.TabIndex = 1
        Me.lAppVersion.Text = "Application Version"
        '
        'lAppPath
        '
        Me.lAppPath.AutoSize = True
        Me.lAppPath.Location = New System.Drawing.Point(23, 66)
        Me.lAppPath.Name = "lAppPath"
        Me.lAppPath.Size = New System.Drawing.Size(134, 21)
        Me.lAppPath.TabIndex = 3
        Me.lAppPath.Text = "Application Path"
        '
        'lSearchDataPath
        '
        Me.lSearchDataPath.AutoSize = True
        Me.lSearchDataPath.Location = New System.Drawing.Point(23, 95)
        Me.lSearchDataPath.Name = "lSearchDataPath"
        Me.lSearchDataPath.Size = New System.Drawing.Size(138, 21)
        Me.lSearchDataPath.TabIndex = 2
        Me.lSearchDataPath.Text = "Search Data Path"
        '
        'lCurrentCulture
        '
        Me.lCurrentCulture.AutoSize = True
        Me.lCurrentCulture.Location = New System.Drawing.Point(24, 153)
        Me.lCurrentCulture.Name = "lCurrentCulture"
        Me.lCurrentCulture.Size = New System.Drawing.Size(125, 21)
        Me.lCurrentCulture.TabIndex = 5
        Me.lCurrentCulture.Text = "Current Culture"
        '
        'lLanguagesInstalled
        '
        Me.lLanguagesInstalled.AutoSize = True
        Me.lLanguagesInstalled.Location = New System.Drawing.Point(24, 178)
        Me.lLanguagesInstalled.Name = "lLanguagesInstalled"
        Me.lLanguagesInstalled.Size = New System.Drawing.Size(156, 21)
        Me.lLanguagesInstalled.TabIndex = 4
        Me.lLanguagesInstalled.Text = "Languages Installed"
        '
        'lAppDataPath
        '
        Me.lAppDataPath.AutoSize = True
        Me.lAppDataPath.Location = New System.Drawing.Point(23, 124)
        Me.lAppDataPath.Name = "lAppDataPath"
        Me.lAppDataPath.Size = New System.Drawing.Size(173, 21)
        Me.lAppDataPath.TabIndex = 11
        Me.lAppDataPath.Text = "Application Data Path"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(641, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 34)
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'FrmAppInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(764, 421)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lAppDataPath)
        Me.Controls.Add(Me.lCurrentCulture)
        Me.Controls.Add(Me.lLanguagesInstalled)
        Me.Controls.Add(Me.lAppPath)
        Me.Controls.Add(Me.lSearchDataPath)
        Me.Controls.Add(Me.lAppVersion)
        Me.Controls.Add(Me.lAppName)
        Me.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "FrmAppInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Synolix Info"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lAppName As System.Windows.Forms.Label
    Friend WithEvents lAppVersion As System.Windows.Forms.Label
    Friend WithEvents lAppPath As System.Windows.Forms.Label
    Friend WithEvents lSearchDataPath As System.Windows.Forms.Label
    Friend WithEvents lCurrentCulture As System.Windows.Forms.Label
    Friend WithEvents lLanguagesInstalled As System.Windows.Forms.Label
    Friend WithEvents lAppDataPath As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
