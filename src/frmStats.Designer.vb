<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStats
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
        Me.lvStats = New System.Windows.Forms.ListView
        Me.colDay = New System.Windows.Forms.ColumnHeader
        Me.colPresented = New System.Windows.Forms.ColumnHeader
        Me.colCompleted = New System.Windows.Forms.ColumnHeader
        Me.butSettings = New System.Windows.Forms.Button
        Me.butInfo = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lvStats
        '
        Me.lvStats.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDay, Me.colPresented, Me.colCompleted})
        Me.lvStats.FullRowSelect = True
        Me.lvStats.Location = New System.Drawing.Point(12, 12)
        Me.lvStats.Name = "lvStats"
        Me.lvStats.Size = New System.Drawing.Size(300, 130)
        Me.lvStats.TabIndex = 0
        Me.lvStats.View = System.Windows.Forms.View.Details
        '
        'colDay
        '
        Me.colDay.Text = "Weekday"
        Me.colDay.Width = 110
        '
        'colPresented
        '
        Me.colPresented.Text = "Presented"
        Me.colPresented.Width = 90
        '
        'colCompleted
        '
        Me.colCompleted.Text = "Completed"
        Me.colCompleted.Width = 90
        '
        'butSettings
        '
        Me.butSettings.Location = New System.Drawing.Point(156, 152)
        Me.butSettings.Name = "butSettings"
        Me.butSettings.Size = New System.Drawing.Size(75, 23)
        Me.butSettings.TabIndex = 1
        Me.butSettings.Text = "&Settings"
        '
        'butInfo
        '
        Me.butInfo.Location = New System.Drawing.Point(237, 152)
        Me.butInfo.Name = "butInfo"
        Me.butInfo.Size = New System.Drawing.Size(75, 23)
        Me.butInfo.TabIndex = 2
        Me.butInfo.Text = "&Info"
        '
        'frmStats
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 187)
        Me.Controls.Add(Me.butInfo)
        Me.Controls.Add(Me.butSettings)
        Me.Controls.Add(Me.lvStats)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmStats"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ergo Clock - Statistics"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvStats As System.Windows.Forms.ListView
    Friend WithEvents colDay As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPresented As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCompleted As System.Windows.Forms.ColumnHeader
    Friend WithEvents butSettings As System.Windows.Forms.Button
    Friend WithEvents butInfo As System.Windows.Forms.Button
End Class
