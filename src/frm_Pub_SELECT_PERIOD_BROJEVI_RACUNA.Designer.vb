<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Pub_SELECT_PERIOD_BROJEVI_RACUNA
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.lbl_stat_start = New System.Windows.Forms.Label()
        Me.txt_nr_start = New System.Windows.Forms.TextBox()
        Me.lbl_stat_end = New System.Windows.Forms.Label()
        Me.txt_nr_end = New System.Windows.Forms.TextBox()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.lab_F_options = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl_main
        '
        Me.lbl_main.AutoEllipsis = True
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(11, 9)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(405, 45)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "ODABIR BROJEVA RAČUNA"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat_start
        '
        Me.lbl_stat_start.AutoEllipsis = True
        Me.lbl_stat_start.Location = New System.Drawing.Point(11, 70)
        Me.lbl_stat_start.Name = "lbl_stat_start"
        Me.lbl_stat_start.Size = New System.Drawing.Size(200, 30)
        Me.lbl_stat_start.TabIndex = 1
        Me.lbl_stat_start.Text = "x Početni račun:"
        Me.lbl_stat_start.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_nr_start
        '
        Me.txt_nr_start.BackColor = System.Drawing.Color.White
        Me.txt_nr_start.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_nr_start.ForeColor = System.Drawing.Color.Black
        Me.txt_nr_start.Location = New System.Drawing.Point(215, 66)
        Me.txt_nr_start.MaxLength = 9
        Me.txt_nr_start.Name = "txt_nr_start"
        Me.txt_nr_start.Size = New System.Drawing.Size(200, 40)
        Me.txt_nr_start.TabIndex = 2
        Me.txt_nr_start.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_stat_end
        '
        Me.lbl_stat_end.AutoEllipsis = True
        Me.lbl_stat_end.Location = New System.Drawing.Point(11, 118)
        Me.lbl_stat_end.Name = "lbl_stat_end"
        Me.lbl_stat_end.Size = New System.Drawing.Size(200, 30)
        Me.lbl_stat_end.TabIndex = 3
        Me.lbl_stat_end.Text = "x Završni račun:"
        Me.lbl_stat_end.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_nr_end
        '
        Me.txt_nr_end.BackColor = System.Drawing.Color.White
        Me.txt_nr_end.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_nr_end.ForeColor = System.Drawing.Color.Black
        Me.txt_nr_end.Location = New System.Drawing.Point(215, 114)
        Me.txt_nr_end.MaxLength = 9
        Me.txt_nr_end.Name = "txt_nr_end"
        Me.txt_nr_end.Size = New System.Drawing.Size(200, 40)
        Me.txt_nr_end.TabIndex = 4
        Me.txt_nr_end.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UltraButton_OK
        '
        Me.UltraButton_OK.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "True"
        Me.UltraButton_OK.Appearance = Appearance1
        Me.UltraButton_OK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_OK.Location = New System.Drawing.Point(10, 170)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance2
        Me.UltraButton_OK.Size = New System.Drawing.Size(200, 72)
        Me.UltraButton_OK.TabIndex = 5
        Me.UltraButton_OK.Text = "x PRIHVATI"
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "True"
        Me.UltraButton_Cancel.Appearance = Appearance3
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(218, 170)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance4
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(200, 72)
        Me.UltraButton_Cancel.TabIndex = 6
        Me.UltraButton_Cancel.Text = "x ODUSTANI"
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_F_options
        '
        Me.lab_F_options.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options.AutoEllipsis = True
        Me.lab_F_options.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options.Location = New System.Drawing.Point(0, 272)
        Me.lab_F_options.Name = "lab_F_options"
        Me.lab_F_options.Size = New System.Drawing.Size(428, 26)
        Me.lab_F_options.TabIndex = 7
        Me.lab_F_options.Text = "ENTER - Nastavak    ESC - Izlaz"
        Me.lab_F_options.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_Pub_SELECT_PERIOD_BROJEVI_RACUNA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(428, 300)
        Me.Controls.Add(Me.lab_F_options)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.txt_nr_end)
        Me.Controls.Add(Me.lbl_stat_end)
        Me.Controls.Add(Me.txt_nr_start)
        Me.Controls.Add(Me.lbl_stat_start)
        Me.Controls.Add(Me.lbl_main)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Pub_SELECT_PERIOD_BROJEVI_RACUNA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "x BROJEVI RAČUNA"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_start As System.Windows.Forms.Label
    Friend WithEvents txt_nr_start As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stat_end As System.Windows.Forms.Label
    Friend WithEvents txt_nr_end As System.Windows.Forms.TextBox
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options As System.Windows.Forms.Label
End Class
