<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TC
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
        Me.txtTerms = New System.Windows.Forms.TextBox
        Me.butAgree = New System.Windows.Forms.Button
        Me.butDecline = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtTerms
        '
        Me.txtTerms.Location = New System.Drawing.Point(12, 12)
        Me.txtTerms.Multiline = True
        Me.txtTerms.Name = "txtTerms"
        Me.txtTerms.ReadOnly = True
        Me.txtTerms.Size = New System.Drawing.Size(360, 150)
        Me.txtTerms.TabIndex = 2
        Me.txtTerms.TabStop = False
        Me.txtTerms.Text = "Ergo Clock reminds you to do short exercises while you work at the computer. " & _
            "It notes only when you last used the keyboard or mouse, not what you typed. " & _
            "Its settings and the records of the exercises shown and done stay on this computer. " & _
            "The exercises are suggestions: stop any that hurts."
        '
        'butAgree
        '
        Me.butAgree.Location = New System.Drawing.Point(216, 172)
        Me.butAgree.Name = "butAgree"
        Me.butAgree.Size = New System.Drawing.Size(75, 23)
        Me.butAgree.TabIndex = 0
        Me.butAgree.Text = "&Agree"
        '
        'butDecline
        '
        Me.butDecline.Location = New System.Drawing.Point(297, 172)
        Me.butDecline.Name = "butDecline"
        Me.butDecline.Size = New System.Drawing.Size(75, 23)
        Me.butDecline.TabIndex = 1
        Me.butDecline.Text = "&Decline"
        '
        'TC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 207)
        Me.Controls.Add(Me.butDecline)
        Me.Controls.Add(Me.butAgree)
        Me.Controls.Add(Me.txtTerms)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "TC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Terms and Conditions"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTerms As System.Windows.Forms.TextBox
    Friend WithEvents butAgree As System.Windows.Forms.Button
    Friend WithEvents butDecline As System.Windows.Forms.Button
End Class
