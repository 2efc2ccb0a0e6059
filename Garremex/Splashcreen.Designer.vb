<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Splashcreen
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
        Me.components = New System.ComponentModel.Container()
        Me.pnl_Adv = New System.Windows.Forms.Panel()
        Me.lbl_Adv = New System.Windows.Forms.Label()
        Me.pnl_AppStart = New System.Windows.Forms.Panel()
        Me.lbl_AppStart = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pnl_VisitWebsite = New System.Windows.Forms.Panel()
        Me.lbl_VisitWebsite = New System.Windows.Forms.Label()
        Me.pnl_Close = New System.Windows.Forms.Panel()
        Me.lbl_Close = New System.Windows.Forms.Label()
        Me.pnl_progressBar = New System.Windows.Forms.Panel()
        Me.pnl_progressFlow = New System.Windows.Forms.Panel()
        Me.pnl_AppStart_timer = New System.Windows.Forms.Timer(Me.components)
        Me.pnl_Adv.SuspendLayout()
        Me.pnl_AppStart.SuspendLayout()
        Me.pnl_VisitWebsite.SuspendLayout()
        Me.pnl_Close.SuspendLayout()
        Me.pnl_progressBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Adv
        '
        Me.pnl_Adv.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Adv.Controls.Add(Me.lbl_Adv)
        Me.pnl_Adv.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnl_Adv.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Adv.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnl_Adv.Name = "pnl_Adv"
        Me.pnl_Adv.Size = New System.Drawing.Size(255, 40)
        Me.pnl_Adv.TabIndex = 1
        '
        'lbl_Adv
        '
        Me.lbl_Adv.AutoSize = True
        Me.lbl_Adv.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lbl_Adv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbl_Adv.Location = New System.Drawing.Point(52, 10)
        Me.lbl_Adv.Name = "lbl_Adv"
        Me.lbl_Adv.Size = New System.Drawing.Size(103, 18)
        Me.lbl_Adv.TabIndex = 0
        Me.lbl_Adv.Text = "Advertisiment"
        '
        'pnl_AppStart
        '
        Me.pnl_AppStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_AppStart.Controls.Add(Me.lbl_AppStart)
        Me.pnl_AppStart.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pnl_AppStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.pnl_AppStart.Location = New System.Drawing.Point(518, 352)
        Me.pnl_AppStart.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnl_AppStart.Name = "pnl_AppStart"
        Me.pnl_AppStart.Size = New System.Drawing.Size(281, 60)
        Me.pnl_AppStart.TabIndex = 2
        '
        'lbl_AppStart
        '
        Me.lbl_AppStart.AutoSize = True
        Me.lbl_AppStart.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_AppStart.ForeColor = System.Drawing.Color.White
        Me.lbl_AppStart.Location = New System.Drawing.Point(100, 12)
        Me.lbl_AppStart.Name = "lbl_AppStart"
        Me.lbl_AppStart.Size = New System.Drawing.Size(56, 18)
        Me.lbl_AppStart.TabIndex = 1
        Me.lbl_AppStart.Text = "Label2"
        '
        'pnl_VisitWebsite
        '
        Me.pnl_VisitWebsite.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_VisitWebsite.Controls.Add(Me.lbl_VisitWebsite)
        Me.pnl_VisitWebsite.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pnl_VisitWebsite.Location = New System.Drawing.Point(517, 430)
        Me.pnl_VisitWebsite.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnl_VisitWebsite.Name = "pnl_VisitWebsite"
        Me.pnl_VisitWebsite.Size = New System.Drawing.Size(281, 60)
        Me.pnl_VisitWebsite.TabIndex = 3
        '
        'lbl_VisitWebsite
        '
        Me.lbl_VisitWebsite.AutoSize = True
        Me.lbl_VisitWebsite.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.lbl_VisitWebsite.ForeColor = System.Drawing.Color.White
        Me.lbl_VisitWebsite.Location = New System.Drawing.Point(83, 14)
        Me.lbl_VisitWebsite.Name = "lbl_VisitWebsite"
        Me.lbl_VisitWebsite.Size = New System.Drawing.Size(184, 32)
        Me.lbl_VisitWebsite.TabIndex = 1
        Me.lbl_VisitWebsite.Text = "Visit website1"
        '
        'pnl_Close
        '
        Me.pnl_Close.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Close.Controls.Add(Me.lbl_Close)
        Me.pnl_Close.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pnl_Close.Location = New System.Drawing.Point(758, 0)
        Me.pnl_Close.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnl_Close.Name = "pnl_Close"
        Me.pnl_Close.Size = New System.Drawing.Size(40, 40)
        Me.pnl_Close.TabIndex = 3
        '
        'lbl_Close
        '
        Me.lbl_Close.AutoSize = True
        Me.lbl_Close.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lbl_Close.ForeColor = System.Drawing.Color.White
        Me.lbl_Close.Location = New System.Drawing.Point(7, 8)
        Me.lbl_Close.Name = "lbl_Close"
        Me.lbl_Close.Size = New System.Drawing.Size(19, 18)
        Me.lbl_Close.TabIndex = 1
        Me.lbl_Close.Text = "X"
        '
        'pnl_progressBar
        '
        Me.pnl_progressBar.BackColor = System.Drawing.Color.DarkRed
        Me.pnl_progressBar.Controls.Add(Me.pnl_progressFlow)
        Me.pnl_progressBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnl_progressBar.Location = New System.Drawing.Point(0, 547)
        Me.pnl_progressBar.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnl_progressBar.Name = "pnl_progressBar"
        Me.pnl_progressBar.Size = New System.Drawing.Size(800, 12)
        Me.pnl_progressBar.TabIndex = 4
        '
        'pnl_progressFlow
        '
        Me.pnl_progressFlow.BackColor = System.Drawing.Color.Orange
        Me.pnl_progressFlow.Location = New System.Drawing.Point(1, 1)
        Me.pnl_progressFlow.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnl_progressFlow.Name = "pnl_progressFlow"
        Me.pnl_progressFlow.Size = New System.Drawing.Size(169, 12)
        Me.pnl_progressFlow.TabIndex = 5
        '
        'pnl_AppStart_timer
        '
        Me.pnl_AppStart_timer.Enabled = True
        Me.pnl_AppStart_timer.Interval = 15
        '
        'Splashcreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 559)
        Me.Controls.Add(Me.pnl_progressBar)
        Me.Controls.Add(Me.pnl_Close)
        Me.Controls.Add(Me.pnl_VisitWebsite)
        Me.Controls.Add(Me.pnl_AppStart)
        Me.Controls.Add(Me.pnl_Adv)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "Splashcreen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Adv_FORM"
        Me.pnl_Adv.ResumeLayout(False)
        Me.pnl_Adv.PerformLayout()
        Me.pnl_AppStart.ResumeLayout(False)
        Me.pnl_AppStart.PerformLayout()
        Me.pnl_VisitWebsite.ResumeLayout(False)
        Me.pnl_VisitWebsite.PerformLayout()
        Me.pnl_Close.ResumeLayout(False)
        Me.pnl_Close.PerformLayout()
        Me.pnl_progressBar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Adv As Panel
    Friend WithEvents pnl_AppStart As Panel
    Friend WithEvents lbl_Adv As Label
    Friend WithEvents lbl_AppStart As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents pnl_VisitWebsite As Panel
    Friend WithEvents lbl_VisitWebsite As Label
    Friend WithEvents pnl_Close As Panel
    Friend WithEvents lbl_Close As Label
    Friend WithEvents pnl_progressBar As Panel
    Friend WithEvents pnl_progressFlow As Panel
    Friend WithEvents pnl_AppStart_timer As Timer
End Class
