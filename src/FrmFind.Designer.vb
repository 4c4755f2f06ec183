<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFind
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFind))
        Me.ChkWholeWord = New System.Windows.Forms.CheckBox
        Me.ChkMatchCase = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnFind = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.chReverse = New System.Windows.Forms.CheckBox
        Me.rtfFind = New RichTextBoxPrintCtrl
        Me.SuspendLayout()
        '
        'ChkWholeWord
        '
        Me.ChkWholeWord.AutoSize = True
        Me.ChkWholeWord.Location = New System.Drawing.Point(9, 66)
        Me.ChkWholeWord.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkWholeWord.Name = "ChkWholeWord"
        Me.ChkWholeWord.Size = New System.Drawing.Size(153, 23)
        Me.ChkWholeWord.TabIndex = 28
        Me.ChkWholeWord.Text = "Whole Word Only"
        Me.ChkWholeWord.UseVisualStyleBackColor = True
        '
        'ChkMatchCase
        '
        Me.ChkMatchCase.AutoSize = True
        Me.ChkMatchCase.Location = New System.Drawing.Point(9, 39)
        Me.ChkMatchCase.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkMatchCase.Name = "ChkMatchCase"
        Me.ChkMatchCase.Size = New System.Drawing.Size(108, 23)
        Me.ChkMatchCase.TabIndex = 27
        Me.ChkMatchCase.Text = "Match Case"
        Me.ChkMatchCase.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(318, 36)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 28)
        Me.btnCancel.TabIndex = 26
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(318, 4)
        Me.btnFind.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(80, 28)
        Me.btnFind.TabIndex = 25
        Me.btnFind.Text = "Find"
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 21)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Find"
        '
        'chReverse
        '
        Me.chReverse.AutoSize = True
        Me.chReverse.Location = New System.Drawing.Point(176, 39)
        Me.chReverse.Name = "chReverse"
        Me.chReverse.Size = New System.Drawing.Size(83, 23)
        Me.chReverse.TabIndex = 29
        Me.chReverse.Text = "Reverse"
        Me.chReverse.UseVisualStyleBackColor = True
        '
        'rtfFind
        '
        Me.rtfFind.Font = New System.Drawing.Font("Times New Roman", 17.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtfFind.Location = New System.Drawing.Point(53, 4)
        Me.rtfFind.Multiline = False
        Me.rtfFind.Name = "rtfFind"
        Me.rtfFind.Size = New System.Drawing.Size(260, 30)
        Me.rtfFind.TabIndex = 24
        Me.rtfFind.Text = ""
        '
        'FrmFind
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(403, 92)
        Me.Controls.Add(Me.rtfFind)
        Me.Controls.Add(Me.chReverse)
        Me.Controls.Add(Me.ChkWholeWord)
        Me.Controls.Add(Me.ChkMatchCase)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Times New Roman", 12.75!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmFind"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SynoLix"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ChkWholeWord As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMatchCase As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chReverse As System.Windows.Forms.CheckBox
    Friend WithEvents rtfFind As System.Windows.Forms.RichTextBox
End Class
