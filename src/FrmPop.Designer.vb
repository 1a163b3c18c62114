<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPop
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
        Me.ExBox = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.butMore = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        CType(Me.ExBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ExBox
        '
        Me.ExBox.BackColor = System.Drawing.Color.Transparent
        Me.ExBox.Location = New System.Drawing.Point(-1, -1)
        Me.ExBox.Name = "ExBox"
        Me.ExBox.Size = New System.Drawing.Size(275, 152)
        Me.ExBox.TabIndex = 0
        Me.ExBox.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = My.Resources.Resources.button_close_out
        Me.Button1.Location = New System.Drawing.Point(252, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(16, 16)
        Me.Button1.TabIndex = 3
        Me.Button1.UseVisualStyleBackColor = False
        '
        'butMore
        '
        Me.butMore.BackColor = System.Drawing.Color.Transparent
        Me.butMore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.butMore.FlatAppearance.BorderSize = 0
        Me.butMore.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.butMore.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.butMore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butMore.ForeColor = System.Drawing.Color.White
        Me.butMore.Image = My.Resources.Resources.button_more_out
        Me.butMore.Location = New System.Drawing.Point(186, 122)
        Me.butMore.Margin = New System.Windows.Forms.Padding(0)
        Me.butMore.Name = "butMore"
        Me.butMore.Size = New System.Drawing.Size(78, 19)
        Me.butMore.TabIndex = 4
        Me.butMore.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butMore.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = My.Resources.Resources.button_done_disabled
        Me.Button2.Location = New System.Drawing.Point(108, 122)
        Me.Button2.Margin = New System.Windows.Forms.Padding(0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(78, 19)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "              (5)"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.UseVisualStyleBackColor = False
        '
        'FrmPop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Red
        Me.BackgroundImage = My.Resources.Resources.skin_small
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(273, 150)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.butMore)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ExBox)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmPop"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FrmPop"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Red
        CType(Me.ExBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ExBox As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents butMore As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
