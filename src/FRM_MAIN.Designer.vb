<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FRM_MAIN
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.GWB_LIST = New Gecko.GeckoWebBrowser()
        Me.GWB_JOB = New Gecko.GeckoWebBrowser()
        Me.SuspendLayout()
        '
        'GWB_LIST
        '
        Me.GWB_LIST.Location = New System.Drawing.Point(12, 41)
        Me.GWB_LIST.Name = "GWB_LIST"
        Me.GWB_LIST.Size = New System.Drawing.Size(480, 508)
        '
        'GWB_JOB
        '
        Me.GWB_JOB.Location = New System.Drawing.Point(500, 41)
        Me.GWB_JOB.Name = "GWB_JOB"
        Me.GWB_JOB.Size = New System.Drawing.Size(480, 508)
        '
        'FRM_MAIN
        '
        Me.ClientSize = New System.Drawing.Size(992, 561)
        Me.Controls.Add(Me.GWB_LIST)
        Me.Controls.Add(Me.GWB_JOB)
        Me.Name = "FRM_MAIN"
        Me.Text = "ハロワ求人情報巡回2020"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents GWB_LIST As Gecko.GeckoWebBrowser
    Friend WithEvents GWB_JOB As Gecko.GeckoWebBrowser
End Class
