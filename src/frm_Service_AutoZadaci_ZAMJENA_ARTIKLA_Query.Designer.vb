<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Service_AutoZadaci_ZAMJENA_ARTIKLA_Query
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
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Service_AutoZadaci_ZAMJENA_ARTIKLA_Query))
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lbl_F_options_1 = New System.Windows.Forms.Label()
        Me.lbl_F_options_2 = New System.Windows.Forms.Label()
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.lbl_headline = New System.Windows.Forms.Label()
        Me.txt_new_artikal = New System.Windows.Forms.TextBox()
        Me.btn_new_artikal_select = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_stat_02 = New System.Windows.Forms.Label()
        Me.txt_cur_artikal = New System.Windows.Forms.TextBox()
        Me.btn_cur_artikal_select = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_stat_01 = New System.Windows.Forms.Label()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lbl_F_options_1
        '
        Me.lbl_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_1.Location = New System.Drawing.Point(0, 405)
        Me.lbl_F_options_1.Name = "lbl_F_options_1"
        Me.lbl_F_options_1.Size = New System.Drawing.Size(721, 29)
        Me.lbl_F_options_1.TabIndex = 24
        Me.lbl_F_options_1.Text = "F3 - Odaberi trenutnu PDV grupu    F6 - Odaberi novu PDV grupu"
        Me.lbl_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_F_options_2
        '
        Me.lbl_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_2.Location = New System.Drawing.Point(0, 434)
        Me.lbl_F_options_2.Name = "lbl_F_options_2"
        Me.lbl_F_options_2.Size = New System.Drawing.Size(721, 29)
        Me.lbl_F_options_2.TabIndex = 25
        Me.lbl_F_options_2.Text = "F3 - Odaberi trenutnu PDV grupu    F6 - Odaberi novu PDV grupu"
        Me.lbl_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_description
        '
        Me.lbl_description.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lbl_description.Location = New System.Drawing.Point(4, 87)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.Size = New System.Drawing.Size(705, 87)
        Me.lbl_description.TabIndex = 15
        Me.lbl_description.Text = "x Blue POS nudi automatsku opciju zamjene artikla u svim skladisnim dokumentima." &
    " Automatska zamjena artikla je nepovratna akcija te se preporučuje dodatna provje" &
    "ra prije pokretanja."
        Me.lbl_description.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_headline
        '
        Me.lbl_headline.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_headline.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_headline.Location = New System.Drawing.Point(12, 9)
        Me.lbl_headline.Name = "lbl_headline"
        Me.lbl_headline.Size = New System.Drawing.Size(705, 74)
        Me.lbl_headline.TabIndex = 14
        Me.lbl_headline.Text = "x AUTOMATSKA ZAMJENA ARTIKLA U SVIM SKLADISNIM DOKUMENTIMA"
        Me.lbl_headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_new_artikal
        '
        Me.txt_new_artikal.BackColor = System.Drawing.Color.White
        Me.txt_new_artikal.ForeColor = System.Drawing.Color.Black
        Me.txt_new_artikal.Location = New System.Drawing.Point(319, 289)
        Me.txt_new_artikal.MaxLength = 25
        Me.txt_new_artikal.Name = "txt_new_artikal"
        Me.txt_new_artikal.ReadOnly = True
        Me.txt_new_artikal.Size = New System.Drawing.Size(302, 30)
        Me.txt_new_artikal.TabIndex = 22
        '
        'btn_new_artikal_select
        '
        Me.btn_new_artikal_select.AcceptsFocus = False
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.ForeColor = System.Drawing.Color.White
        Appearance25.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_new_artikal_select.Appearance = Appearance25
        Me.btn_new_artikal_select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_new_artikal_select.ImageSize = New System.Drawing.Size(24, 24)
        Me.btn_new_artikal_select.Location = New System.Drawing.Point(629, 288)
        Me.btn_new_artikal_select.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_new_artikal_select.Name = "btn_new_artikal_select"
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_new_artikal_select.PressedAppearance = Appearance26
        Me.btn_new_artikal_select.Size = New System.Drawing.Size(70, 40)
        Me.btn_new_artikal_select.TabIndex = 23
        Me.btn_new_artikal_select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_stat_02
        '
        Me.lbl_stat_02.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_02.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_02.Location = New System.Drawing.Point(18, 288)
        Me.lbl_stat_02.Name = "lbl_stat_02"
        Me.lbl_stat_02.Size = New System.Drawing.Size(296, 54)
        Me.lbl_stat_02.TabIndex = 21
        Me.lbl_stat_02.Text = "xArtikal sa kojom se zamjenjuje (NOVI ARTIKAL):"
        Me.lbl_stat_02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_cur_artikal
        '
        Me.txt_cur_artikal.BackColor = System.Drawing.Color.White
        Me.txt_cur_artikal.ForeColor = System.Drawing.Color.Black
        Me.txt_cur_artikal.Location = New System.Drawing.Point(319, 209)
        Me.txt_cur_artikal.MaxLength = 25
        Me.txt_cur_artikal.Name = "txt_cur_artikal"
        Me.txt_cur_artikal.ReadOnly = True
        Me.txt_cur_artikal.Size = New System.Drawing.Size(302, 30)
        Me.txt_cur_artikal.TabIndex = 18
        '
        'btn_cur_artikal_select
        '
        Me.btn_cur_artikal_select.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_cur_artikal_select.Appearance = Appearance1
        Me.btn_cur_artikal_select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_cur_artikal_select.ImageSize = New System.Drawing.Size(24, 24)
        Me.btn_cur_artikal_select.Location = New System.Drawing.Point(629, 209)
        Me.btn_cur_artikal_select.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_cur_artikal_select.Name = "btn_cur_artikal_select"
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_cur_artikal_select.PressedAppearance = Appearance27
        Me.btn_cur_artikal_select.Size = New System.Drawing.Size(70, 40)
        Me.btn_cur_artikal_select.TabIndex = 19
        Me.btn_cur_artikal_select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_stat_01
        '
        Me.lbl_stat_01.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_01.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_01.Location = New System.Drawing.Point(18, 208)
        Me.lbl_stat_01.Name = "lbl_stat_01"
        Me.lbl_stat_01.Size = New System.Drawing.Size(296, 56)
        Me.lbl_stat_01.TabIndex = 17
        Me.lbl_stat_01.Text = "xArtikal koja se zamjenjuje  (STARI ARTIKAL):"
        Me.lbl_stat_01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.ForeColor = System.Drawing.Color.White
        Appearance19.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance19
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(504, 384)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance20
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(209, 72)
        Me.UltraButton_Cancel.TabIndex = 28
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_OK
        '
        Me.UltraButton_OK.AcceptsFocus = False
        Me.UltraButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.ForeColor = System.Drawing.Color.White
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_OK.Appearance = Appearance7
        Me.UltraButton_OK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_OK.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_OK.Location = New System.Drawing.Point(285, 384)
        Me.UltraButton_OK.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance6
        Me.UltraButton_OK.Size = New System.Drawing.Size(209, 72)
        Me.UltraButton_OK.TabIndex = 85
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Service_AutoZadaci_ZAMJENA_ARTIKLA_Query
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(721, 464)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.lbl_headline)
        Me.Controls.Add(Me.txt_new_artikal)
        Me.Controls.Add(Me.btn_new_artikal_select)
        Me.Controls.Add(Me.lbl_stat_02)
        Me.Controls.Add(Me.txt_cur_artikal)
        Me.Controls.Add(Me.btn_cur_artikal_select)
        Me.Controls.Add(Me.lbl_stat_01)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.lbl_F_options_1)
        Me.Controls.Add(Me.lbl_F_options_2)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Service_AutoZadaci_ZAMJENA_ARTIKLA_Query"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Service_AutoZadaci_ZAMJENA_ARTIKLA_Query"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_description As System.Windows.Forms.Label
    Private WithEvents lbl_headline As System.Windows.Forms.Label
    Friend WithEvents txt_new_artikal As System.Windows.Forms.TextBox
    Friend WithEvents btn_new_artikal_select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_stat_02 As System.Windows.Forms.Label
    Friend WithEvents txt_cur_artikal As System.Windows.Forms.TextBox
    Friend WithEvents btn_cur_artikal_select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_stat_01 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton

End Class
