<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Izvj_Mat_PRODANI_ARTIKLI_Auto_Print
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
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.lbl_period = New System.Windows.Forms.Label()
        Me.lbl_stat1 = New System.Windows.Forms.Label()
        Me.lbl_count_TOTAL = New System.Windows.Forms.Label()
        Me.lbl_stat2 = New System.Windows.Forms.Label()
        Me.lbl_count_CURRENT = New System.Windows.Forms.Label()
        Me.lbl_currentDay = New System.Windows.Forms.Label()
        Me.UltraProgressBarMain = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.lab_F_options = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl_main
        '
        Me.lbl_main.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_main.Location = New System.Drawing.Point(12, 9)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(533, 100)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x AUTOMATSKI ISPIS U TIJEKU"
        '
        'lbl_period
        '
        Me.lbl_period.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_period.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_period.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_period.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_period.Location = New System.Drawing.Point(12, 112)
        Me.lbl_period.Name = "lbl_period"
        Me.lbl_period.Size = New System.Drawing.Size(533, 24)
        Me.lbl_period.TabIndex = 1
        Me.lbl_period.Text = "x ZA PERIOD"
        '
        'lbl_stat1
        '
        Me.lbl_stat1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_stat1.Location = New System.Drawing.Point(12, 140)
        Me.lbl_stat1.Name = "lbl_stat1"
        Me.lbl_stat1.Size = New System.Drawing.Size(190, 28)
        Me.lbl_stat1.TabIndex = 2
        Me.lbl_stat1.Text = "x Ukupan broj dana:"
        '
        'lbl_count_TOTAL
        '
        Me.lbl_count_TOTAL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_count_TOTAL.AutoEllipsis = True
        Me.lbl_count_TOTAL.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_count_TOTAL.ForeColor = System.Drawing.Color.White
        Me.lbl_count_TOTAL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_count_TOTAL.Location = New System.Drawing.Point(209, 140)
        Me.lbl_count_TOTAL.Name = "lbl_count_TOTAL"
        Me.lbl_count_TOTAL.Size = New System.Drawing.Size(178, 28)
        Me.lbl_count_TOTAL.TabIndex = 3
        Me.lbl_count_TOTAL.Text = "x 0"
        '
        'lbl_stat2
        '
        Me.lbl_stat2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_stat2.Location = New System.Drawing.Point(12, 170)
        Me.lbl_stat2.Name = "lbl_stat2"
        Me.lbl_stat2.Size = New System.Drawing.Size(190, 28)
        Me.lbl_stat2.TabIndex = 4
        Me.lbl_stat2.Text = "x Broj obradenih dana:"
        '
        'lbl_count_CURRENT
        '
        Me.lbl_count_CURRENT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_count_CURRENT.AutoEllipsis = True
        Me.lbl_count_CURRENT.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_count_CURRENT.ForeColor = System.Drawing.Color.White
        Me.lbl_count_CURRENT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_count_CURRENT.Location = New System.Drawing.Point(209, 170)
        Me.lbl_count_CURRENT.Name = "lbl_count_CURRENT"
        Me.lbl_count_CURRENT.Size = New System.Drawing.Size(178, 28)
        Me.lbl_count_CURRENT.TabIndex = 5
        Me.lbl_count_CURRENT.Text = "x 0"
        '
        'lbl_currentDay
        '
        Me.lbl_currentDay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_currentDay.AutoEllipsis = True
        Me.lbl_currentDay.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_currentDay.ForeColor = System.Drawing.Color.White
        Me.lbl_currentDay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_currentDay.Location = New System.Drawing.Point(12, 210)
        Me.lbl_currentDay.Name = "lbl_currentDay"
        Me.lbl_currentDay.Size = New System.Drawing.Size(533, 28)
        Me.lbl_currentDay.TabIndex = 6
        Me.lbl_currentDay.Text = "x 01.01.2024"
        '
        'UltraProgressBarMain
        '
        Me.UltraProgressBarMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraProgressBarMain.Location = New System.Drawing.Point(12, 245)
        Me.UltraProgressBarMain.Name = "UltraProgressBarMain"
        Me.UltraProgressBarMain.Size = New System.Drawing.Size(533, 30)
        Me.UltraProgressBarMain.TabIndex = 7
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(398, 282)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(149, 60)
        Me.UltraButton_Cancel.TabIndex = 8
        Me.UltraButton_Cancel.Text = "x Odustani"
        '
        'lab_F_options
        '
        Me.lab_F_options.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_F_options.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lab_F_options.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lab_F_options.Location = New System.Drawing.Point(0, 348)
        Me.lab_F_options.Name = "lab_F_options"
        Me.lab_F_options.Size = New System.Drawing.Size(558, 26)
        Me.lab_F_options.TabIndex = 9
        Me.lab_F_options.Text = "x ESC - Odustani"
        '
        'frm_Izvj_Mat_PRODANI_ARTIKLI_Auto_Print
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(558, 374)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.lbl_period)
        Me.Controls.Add(Me.lbl_stat1)
        Me.Controls.Add(Me.lbl_count_TOTAL)
        Me.Controls.Add(Me.lbl_stat2)
        Me.Controls.Add(Me.lbl_count_CURRENT)
        Me.Controls.Add(Me.lbl_currentDay)
        Me.Controls.Add(Me.UltraProgressBarMain)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.lab_F_options)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Izvj_Mat_PRODANI_ARTIKLI_Auto_Print"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Izvj_Mat_PRODANI_ARTIKLI_Auto_Print"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents lbl_period As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1 As System.Windows.Forms.Label
    Friend WithEvents lbl_count_TOTAL As System.Windows.Forms.Label
    Friend WithEvents lbl_stat2 As System.Windows.Forms.Label
    Friend WithEvents lbl_count_CURRENT As System.Windows.Forms.Label
    Friend WithEvents lbl_currentDay As System.Windows.Forms.Label
    Friend WithEvents UltraProgressBarMain As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options As System.Windows.Forms.Label
End Class
