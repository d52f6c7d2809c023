<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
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
        Me.SyriacText = New System.Windows.Forms.TextBox()
        Me.OutputText = New System.Windows.Forms.TextBox()
        Me.Transcribe_Button = New System.Windows.Forms.Button()
        Me.HTMLCodes_Button = New System.Windows.Forms.Button()
        Me.Uniques_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'SyriacText
        '
        Me.SyriacText.Font = New System.Drawing.Font("Serto Jerusalem", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyriacText.Location = New System.Drawing.Point(12, 12)
        Me.SyriacText.Multiline = True
        Me.SyriacText.Name = "SyriacText"
        Me.SyriacText.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SyriacText.Size = New System.Drawing.Size(600, 150)
        Me.SyriacText.TabIndex = 0
        '
        'OutputText
        '
        Me.OutputText.Font = New System.Drawing.Font("TITUS Cyberbit Basic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutputText.Location = New System.Drawing.Point(12, 212)
        Me.OutputText.Multiline = True
        Me.OutputText.Name = "OutputText"
        Me.OutputText.Size = New System.Drawing.Size(600, 150)
        Me.OutputText.TabIndex = 4
        '
        'Transcribe_Button
        '
        Me.Transcribe_Button.Location = New System.Drawing.Point(12, 172)
        Me.Transcribe_Button.Name = "Transcribe_Button"
        Me.Transcribe_Button.Size = New System.Drawing.Size(120, 28)
        Me.Transcribe_Button.TabIndex = 1
        Me.Transcribe_Button.Text = "Transcribe"
        '
        'HTMLCodes_Button
        '
        Me.HTMLCodes_Button.Location = New System.Drawing.Point(142, 172)
        Me.HTMLCodes_Button.Name = "HTMLCodes_Button"
        Me.HTMLCodes_Button.Size = New System.Drawing.Size(120, 28)
        Me.HTMLCodes_Button.TabIndex = 2
        Me.HTMLCodes_Button.Text = "HTML codes"
        '
        'Uniques_Button
        '
        Me.Uniques_Button.Location = New System.Drawing.Point(272, 172)
        Me.Uniques_Button.Name = "Uniques_Button"
        Me.Uniques_Button.Size = New System.Drawing.Size(120, 28)
        Me.Uniques_Button.TabIndex = 3
        Me.Uniques_Button.Text = "Dictionary..."
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 374)
        Me.Controls.Add(Me.Uniques_Button)
        Me.Controls.Add(Me.HTMLCodes_Button)
        Me.Controls.Add(Me.Transcribe_Button)
        Me.Controls.Add(Me.OutputText)
        Me.Controls.Add(Me.SyriacText)
        Me.Name = "FrmMain"
        Me.Text = "QuickSyriac"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SyriacText As System.Windows.Forms.TextBox
    Friend WithEvents OutputText As System.Windows.Forms.TextBox
    Friend WithEvents Transcribe_Button As System.Windows.Forms.Button
    Friend WithEvents HTMLCodes_Button As System.Windows.Forms.Button
    Friend WithEvents Uniques_Button As System.Windows.Forms.Button

End Class
