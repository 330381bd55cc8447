<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FRM_MAIN
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.GWB_LIST = New Gecko.GeckoWebBrowser()
        Me.GWB_JOB = New Gecko.GeckoWebBrowser()
        Me.CMB_DISP_NUM = New System.Windows.Forms.ComboBox()
        Me.CMB_SORT = New System.Windows.Forms.ComboBox()
        Me.BTN_PATROL = New System.Windows.Forms.Button()
        Me.LBL_STATUS = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CMB_DISP_NUM
        '
        Me.CMB_DISP_NUM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_DISP_NUM.Items.AddRange(New Object() {"10件", "30件", "50件"})
        Me.CMB_DISP_NUM.Location = New System.Drawing.Point(12, 12)
        Me.CMB_DISP_NUM.Name = "CMB_DISP_NUM"
        Me.CMB_DISP_NUM.Size = New System.Drawing.Size(80, 20)
        '
        'CMB_SORT
        '
        Me.CMB_SORT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_SORT.Items.AddRange(New Object() {"受付年月日が新しい順", "受付年月日が古い順"})
        Me.CMB_SORT.Location = New System.Drawing.Point(100, 12)
        Me.CMB_SORT.Name = "CMB_SORT"
        Me.CMB_SORT.Size = New System.Drawing.Size(160, 20)
        '
        'BTN_PATROL
        '
        Me.BTN_PATROL.Location = New System.Drawing.Point(268, 10)
        Me.BTN_PATROL.Name = "BTN_PATROL"
        Me.BTN_PATROL.Size = New System.Drawing.Size(75, 24)
        Me.BTN_PATROL.Text = "巡回"
        '
        'LBL_STATUS
        '
        Me.LBL_STATUS.AutoSize = True
        Me.LBL_STATUS.Location = New System.Drawing.Point(352, 15)
        Me.LBL_STATUS.Name = "LBL_STATUS"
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
        Me.Controls.Add(Me.CMB_DISP_NUM)
        Me.Controls.Add(Me.CMB_SORT)
        Me.Controls.Add(Me.BTN_PATROL)
        Me.Controls.Add(Me.LBL_STATUS)
        Me.Name = "FRM_MAIN"
        Me.Text = "ハロワ求人情報巡回2020"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents GWB_LIST As Gecko.GeckoWebBrowser
    Friend WithEvents GWB_JOB As Gecko.GeckoWebBrowser
    Friend WithEvents CMB_DISP_NUM As System.Windows.Forms.ComboBox
    Friend WithEvents CMB_SORT As System.Windows.Forms.ComboBox
    Friend WithEvents BTN_PATROL As System.Windows.Forms.Button
    Friend WithEvents LBL_STATUS As System.Windows.Forms.Label
End Class
