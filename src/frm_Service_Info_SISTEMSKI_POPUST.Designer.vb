<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Service_Info_SISTEMSKI_POPUST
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
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Service_Info_SISTEMSKI_POPUST))
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lbl_stat_1 = New System.Windows.Forms.Label()
        Me.lbl_stat_2 = New System.Windows.Forms.Label()
        Me.lbl_postotak_popusta = New System.Windows.Forms.Label()
        Me.lbl_tip_popusta = New System.Windows.Forms.Label()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.UltraButton_Popust_CijenePopust = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Popust_CijeliRacun = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Popust_Ponisti = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.lab_F_options_1 = New System.Windows.Forms.Label()
        Me.lab_F_options_2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl_stat_1
        '
        Me.lbl_stat_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_1.Location = New System.Drawing.Point(12, 117)
        Me.lbl_stat_1.Name = "lbl_stat_1"
        Me.lbl_stat_1.Size = New System.Drawing.Size(147, 31)
        Me.lbl_stat_1.TabIndex = 12
        Me.lbl_stat_1.Text = "x Tip popusta:"
        Me.lbl_stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_2
        '
        Me.lbl_stat_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_2.Location = New System.Drawing.Point(12, 189)
        Me.lbl_stat_2.Name = "lbl_stat_2"
        Me.lbl_stat_2.Size = New System.Drawing.Size(182, 31)
        Me.lbl_stat_2.TabIndex = 14
        Me.lbl_stat_2.Text = "x Postotak popusta:"
        Me.lbl_stat_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_postotak_popusta
        '
        Me.lbl_postotak_popusta.AutoEllipsis = True
        Me.lbl_postotak_popusta.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_postotak_popusta.Location = New System.Drawing.Point(195, 189)
        Me.lbl_postotak_popusta.Name = "lbl_postotak_popusta"
        Me.lbl_postotak_popusta.Size = New System.Drawing.Size(408, 31)
        Me.lbl_postotak_popusta.TabIndex = 15
        Me.lbl_postotak_popusta.Text = "xCode is here"
        Me.lbl_postotak_popusta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_tip_popusta
        '
        Me.lbl_tip_popusta.AutoEllipsis = True
        Me.lbl_tip_popusta.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_tip_popusta.Location = New System.Drawing.Point(160, 117)
        Me.lbl_tip_popusta.Name = "lbl_tip_popusta"
        Me.lbl_tip_popusta.Size = New System.Drawing.Size(443, 71)
        Me.lbl_tip_popusta.TabIndex = 13
        Me.lbl_tip_popusta.Text = "x Popust na cijeil racun"
        '
        'lbl_main
        '
        Me.lbl_main.AutoEllipsis = True
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.Location = New System.Drawing.Point(12, 6)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(591, 109)
        Me.lbl_main.TabIndex = 11
        Me.lbl_main.Text = "x STANJE POPUSTA U SISTEMU"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Popust_CijenePopust
        '
        Me.UltraButton_Popust_CijenePopust.AcceptsFocus = False
        Me.UltraButton_Popust_CijenePopust.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Popust_CijenePopust.Appearance = Appearance4
        Me.UltraButton_Popust_CijenePopust.Location = New System.Drawing.Point(159, 250)
        Me.UltraButton_Popust_CijenePopust.Name = "UltraButton_Popust_CijenePopust"
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Popust_CijenePopust.PressedAppearance = Appearance5
        Me.UltraButton_Popust_CijenePopust.Size = New System.Drawing.Size(144, 72)
        Me.UltraButton_Popust_CijenePopust.TabIndex = 19
        Me.UltraButton_Popust_CijenePopust.Text = "x Cijene sa popustom"
        Me.UltraButton_Popust_CijenePopust.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Popust_CijeliRacun
        '
        Me.UltraButton_Popust_CijeliRacun.AcceptsFocus = False
        Me.UltraButton_Popust_CijeliRacun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Popust_CijeliRacun.Appearance = Appearance6
        Me.UltraButton_Popust_CijeliRacun.Location = New System.Drawing.Point(9, 250)
        Me.UltraButton_Popust_CijeliRacun.Name = "UltraButton_Popust_CijeliRacun"
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Popust_CijeliRacun.PressedAppearance = Appearance7
        Me.UltraButton_Popust_CijeliRacun.Size = New System.Drawing.Size(144, 72)
        Me.UltraButton_Popust_CijeliRacun.TabIndex = 18
        Me.UltraButton_Popust_CijeliRacun.Text = "x Popust na cijeli racun"
        Me.UltraButton_Popust_CijeliRacun.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Popust_Ponisti
        '
        Me.UltraButton_Popust_Ponisti.AcceptsFocus = False
        Me.UltraButton_Popust_Ponisti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Popust_Ponisti.Appearance = Appearance8
        Me.UltraButton_Popust_Ponisti.Location = New System.Drawing.Point(309, 250)
        Me.UltraButton_Popust_Ponisti.Name = "UltraButton_Popust_Ponisti"
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Popust_Ponisti.PressedAppearance = Appearance9
        Me.UltraButton_Popust_Ponisti.Size = New System.Drawing.Size(144, 72)
        Me.UltraButton_Popust_Ponisti.TabIndex = 20
        Me.UltraButton_Popust_Ponisti.Text = "x Ponisti popust"
        Me.UltraButton_Popust_Ponisti.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.Image = resources.GetObject("Appearance3.Image")
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance10
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(459, 250)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance11
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(144, 72)
        Me.UltraButton_Cancel.TabIndex = 21
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_F_options_1
        '
        Me.lab_F_options_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_1.Location = New System.Drawing.Point(0, 276)
        Me.lab_F_options_1.Name = "lab_F_options_1"
        Me.lab_F_options_1.Size = New System.Drawing.Size(609, 26)
        Me.lab_F_options_1.TabIndex = 17
        Me.lab_F_options_1.Text = "x ENTER - Nastavak    ESC - Izlaz"
        Me.lab_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_F_options_2
        '
        Me.lab_F_options_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_2.Location = New System.Drawing.Point(0, 302)
        Me.lab_F_options_2.Name = "lab_F_options_2"
        Me.lab_F_options_2.Size = New System.Drawing.Size(609, 26)
        Me.lab_F_options_2.TabIndex = 16
        Me.lab_F_options_2.Text = "x ENTER - Nastavak    ESC - Izlaz"
        Me.lab_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_Service_Info_SISTEMSKI_POPUST
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(610, 328)
        Me.Controls.Add(Me.lbl_stat_1)
        Me.Controls.Add(Me.lbl_stat_2)
        Me.Controls.Add(Me.lbl_postotak_popusta)
        Me.Controls.Add(Me.lbl_tip_popusta)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.UltraButton_Popust_CijenePopust)
        Me.Controls.Add(Me.UltraButton_Popust_CijeliRacun)
        Me.Controls.Add(Me.UltraButton_Popust_Ponisti)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.lab_F_options_1)
        Me.Controls.Add(Me.lab_F_options_2)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Service_Info_SISTEMSKI_POPUST"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Service_Info_SISTEMSKI_POPUST"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_stat_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_postotak_popusta As System.Windows.Forms.Label
    Friend WithEvents lbl_tip_popusta As System.Windows.Forms.Label
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Popust_CijenePopust As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Popust_CijeliRacun As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Popust_Ponisti As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents lab_F_options_2 As System.Windows.Forms.Label
End Class
