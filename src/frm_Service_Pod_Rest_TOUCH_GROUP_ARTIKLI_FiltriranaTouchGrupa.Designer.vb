<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Service_Pod_Rest_TOUCH_GROUP_ARTIKLI_FiltriranaTouchGrupa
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Service_Pod_Rest_TOUCH_GROUP_ARTIKLI_FiltriranaTouchGrupa))
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lbl_stat_1 = New System.Windows.Forms.Label()
        Me.lbl_stat_2 = New System.Windows.Forms.Label()
        Me.lbl_Touch_Grupa_ID = New System.Windows.Forms.Label()
        Me.lbl_Touch_Grupa_NAME = New System.Windows.Forms.Label()
        Me.lbl_headline = New System.Windows.Forms.Label()
        Me.UltraButton_TG_Ponisti = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_TG_Odaberi = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.lab_F_options_1 = New System.Windows.Forms.Label()
        Me.lab_F_options_2 = New System.Windows.Forms.Label()
        Me.lbl_description_1 = New System.Windows.Forms.Label()
        Me.lbl_description_2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_stat_1
        '
        Me.lbl_stat_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_1.Location = New System.Drawing.Point(3, 312)
        Me.lbl_stat_1.Name = "lbl_stat_1"
        Me.lbl_stat_1.Size = New System.Drawing.Size(655, 38)
        Me.lbl_stat_1.TabIndex = 3
        Me.lbl_stat_1.Text = "x Touch Screen grupa:"
        Me.lbl_stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat_2
        '
        Me.lbl_stat_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_2.Location = New System.Drawing.Point(3, 270)
        Me.lbl_stat_2.Name = "lbl_stat_2"
        Me.lbl_stat_2.Size = New System.Drawing.Size(320, 31)
        Me.lbl_stat_2.TabIndex = 5
        Me.lbl_stat_2.Text = "x ID:"
        Me.lbl_stat_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Touch_Grupa_ID
        '
        Me.lbl_Touch_Grupa_ID.AutoEllipsis = True
        Me.lbl_Touch_Grupa_ID.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Touch_Grupa_ID.Location = New System.Drawing.Point(324, 270)
        Me.lbl_Touch_Grupa_ID.Name = "lbl_Touch_Grupa_ID"
        Me.lbl_Touch_Grupa_ID.Size = New System.Drawing.Size(334, 31)
        Me.lbl_Touch_Grupa_ID.TabIndex = 6
        Me.lbl_Touch_Grupa_ID.Text = "xCode is here"
        Me.lbl_Touch_Grupa_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Touch_Grupa_NAME
        '
        Me.lbl_Touch_Grupa_NAME.AutoEllipsis = True
        Me.lbl_Touch_Grupa_NAME.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Touch_Grupa_NAME.Location = New System.Drawing.Point(3, 351)
        Me.lbl_Touch_Grupa_NAME.Name = "lbl_Touch_Grupa_NAME"
        Me.lbl_Touch_Grupa_NAME.Size = New System.Drawing.Size(655, 38)
        Me.lbl_Touch_Grupa_NAME.TabIndex = 4
        Me.lbl_Touch_Grupa_NAME.Text = "xCode is here"
        Me.lbl_Touch_Grupa_NAME.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_headline
        '
        Me.lbl_headline.AutoEllipsis = True
        Me.lbl_headline.Font = New System.Drawing.Font("Tahoma", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_headline.Location = New System.Drawing.Point(3, 3)
        Me.lbl_headline.Name = "lbl_headline"
        Me.lbl_headline.Size = New System.Drawing.Size(516, 127)
        Me.lbl_headline.TabIndex = 0
        Me.lbl_headline.Text = "x FILTRIRANA TOUCH SCREEN GRUPA"
        Me.lbl_headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_TG_Ponisti
        '
        Me.UltraButton_TG_Ponisti.AcceptsFocus = False
        Me.UltraButton_TG_Ponisti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_TG_Ponisti.Appearance = Appearance1
        Me.UltraButton_TG_Ponisti.Location = New System.Drawing.Point(131, 426)
        Me.UltraButton_TG_Ponisti.Name = "UltraButton_TG_Ponisti"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_TG_Ponisti.PressedAppearance = Appearance2
        Me.UltraButton_TG_Ponisti.Size = New System.Drawing.Size(170, 72)
        Me.UltraButton_TG_Ponisti.TabIndex = 9
        Me.UltraButton_TG_Ponisti.Text = "x Poništi Touch Screen Grupu"
        Me.UltraButton_TG_Ponisti.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_TG_Odaberi
        '
        Me.UltraButton_TG_Odaberi.AcceptsFocus = False
        Me.UltraButton_TG_Odaberi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_TG_Odaberi.Appearance = Appearance5
        Me.UltraButton_TG_Odaberi.Location = New System.Drawing.Point(307, 426)
        Me.UltraButton_TG_Odaberi.Name = "UltraButton_TG_Odaberi"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_TG_Odaberi.PressedAppearance = Appearance6
        Me.UltraButton_TG_Odaberi.Size = New System.Drawing.Size(170, 72)
        Me.UltraButton_TG_Odaberi.TabIndex = 10
        Me.UltraButton_TG_Odaberi.Text = "x Odaberi Touch Screen Grupu"
        Me.UltraButton_TG_Odaberi.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance3
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(483, 426)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance4
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(170, 72)
        Me.UltraButton_Cancel.TabIndex = 11
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_F_options_1
        '
        Me.lab_F_options_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_1.Location = New System.Drawing.Point(0, 454)
        Me.lab_F_options_1.Name = "lab_F_options_1"
        Me.lab_F_options_1.Size = New System.Drawing.Size(660, 26)
        Me.lab_F_options_1.TabIndex = 8
        Me.lab_F_options_1.Text = "x ENTER - Nastavak    ESC - Izlaz"
        Me.lab_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_F_options_2
        '
        Me.lab_F_options_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_2.Location = New System.Drawing.Point(0, 480)
        Me.lab_F_options_2.Name = "lab_F_options_2"
        Me.lab_F_options_2.Size = New System.Drawing.Size(660, 26)
        Me.lab_F_options_2.TabIndex = 7
        Me.lab_F_options_2.Text = "x ENTER - Nastavak    ESC - Izlaz"
        Me.lab_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_description_1
        '
        Me.lbl_description_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_description_1.Location = New System.Drawing.Point(3, 135)
        Me.lbl_description_1.Name = "lbl_description_1"
        Me.lbl_description_1.Size = New System.Drawing.Size(655, 54)
        Me.lbl_description_1.TabIndex = 1
        Me.lbl_description_1.Text = "x Blue POS nudi opciju prikaza samo jedne (filtrirane) Touch screen grupe u dijelu" & _
    " rada za djelatnika."
        Me.lbl_description_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_description_2
        '
        Me.lbl_description_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_description_2.Location = New System.Drawing.Point(3, 190)
        Me.lbl_description_2.Name = "lbl_description_2"
        Me.lbl_description_2.Size = New System.Drawing.Size(655, 60)
        Me.lbl_description_2.TabIndex = 2
        Me.lbl_description_2.Text = "x Korištenjem ove opcije u dijelu rada za djelatnika, opcija DODAVANJE ARTIKLA i " & _
    "UNOS ŠIFRE nije aktivna."
        Me.lbl_description_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(528, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 128)
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'frm_Service_Pod_Rest_TOUCH_GROUP_ARTIKLI_FiltriranaTouchGrupa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(661, 507)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lbl_description_2)
        Me.Controls.Add(Me.lbl_description_1)
        Me.Controls.Add(Me.lbl_stat_1)
        Me.Controls.Add(Me.lbl_stat_2)
        Me.Controls.Add(Me.lbl_Touch_Grupa_ID)
        Me.Controls.Add(Me.lbl_Touch_Grupa_NAME)
        Me.Controls.Add(Me.lbl_headline)
        Me.Controls.Add(Me.UltraButton_TG_Ponisti)
        Me.Controls.Add(Me.UltraButton_TG_Odaberi)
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
        Me.Name = "frm_Service_Pod_Rest_TOUCH_GROUP_ARTIKLI_FiltriranaTouchGrupa"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Service_Pod_Rest_TOUCH_GROUP_ARTIKLI_FiltriranaTouchGrupa"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_stat_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Touch_Grupa_ID As System.Windows.Forms.Label
    Friend WithEvents lbl_Touch_Grupa_NAME As System.Windows.Forms.Label
    Friend WithEvents lbl_headline As System.Windows.Forms.Label
    Friend WithEvents UltraButton_TG_Ponisti As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_TG_Odaberi As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents lab_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_description_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_description_2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
