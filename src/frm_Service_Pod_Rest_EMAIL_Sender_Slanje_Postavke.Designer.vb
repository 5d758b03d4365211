<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Service_Pod_Rest_EMAIL_Sender_Slanje_Postavke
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Service_Pod_Rest_EMAIL_Sender_Slanje_Postavke))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.lbl_stat1 = New System.Windows.Forms.Label()
        Me.lbl_postavke_slanja = New System.Windows.Forms.Label()
        Me.lbl_stat2 = New System.Windows.Forms.Label()
        Me.lbl_posiljatelj = New System.Windows.Forms.Label()
        Me.lbl_F_options_1 = New System.Windows.Forms.Label()
        Me.UltraButton_Odabir = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.picbox = New System.Windows.Forms.PictureBox()
        CType(Me.picbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_description
        '
        Me.lbl_description.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.lbl_description.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lbl_description.Location = New System.Drawing.Point(6, 153)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.Size = New System.Drawing.Size(493, 68)
        Me.lbl_description.TabIndex = 0
        Me.lbl_description.Text = "x Pošiljatelj preko kojeg se šalju izvještaji e-mailom: predefinirani ili prilagođeni."
        Me.lbl_description.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat1
        '
        Me.lbl_stat1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1.Location = New System.Drawing.Point(6, 222)
        Me.lbl_stat1.Name = "lbl_stat1"
        Me.lbl_stat1.Size = New System.Drawing.Size(150, 31)
        Me.lbl_stat1.TabIndex = 1
        Me.lbl_stat1.Text = "x lbl_stat1"
        Me.lbl_stat1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_postavke_slanja
        '
        Me.lbl_postavke_slanja.AutoEllipsis = True
        Me.lbl_postavke_slanja.Font = New System.Drawing.Font("Tahoma", 13.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_postavke_slanja.ForeColor = System.Drawing.Color.White
        Me.lbl_postavke_slanja.Location = New System.Drawing.Point(158, 222)
        Me.lbl_postavke_slanja.Name = "lbl_postavke_slanja"
        Me.lbl_postavke_slanja.Size = New System.Drawing.Size(339, 31)
        Me.lbl_postavke_slanja.TabIndex = 2
        Me.lbl_postavke_slanja.Text = "x"
        Me.lbl_postavke_slanja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat2
        '
        Me.lbl_stat2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat2.Location = New System.Drawing.Point(6, 254)
        Me.lbl_stat2.Name = "lbl_stat2"
        Me.lbl_stat2.Size = New System.Drawing.Size(150, 31)
        Me.lbl_stat2.TabIndex = 3
        Me.lbl_stat2.Text = "x lbl_stat2"
        Me.lbl_stat2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_posiljatelj
        '
        Me.lbl_posiljatelj.AutoEllipsis = True
        Me.lbl_posiljatelj.Font = New System.Drawing.Font("Tahoma", 13.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_posiljatelj.ForeColor = System.Drawing.Color.White
        Me.lbl_posiljatelj.Location = New System.Drawing.Point(158, 254)
        Me.lbl_posiljatelj.Name = "lbl_posiljatelj"
        Me.lbl_posiljatelj.Size = New System.Drawing.Size(339, 31)
        Me.lbl_posiljatelj.TabIndex = 4
        Me.lbl_posiljatelj.Text = "x"
        Me.lbl_posiljatelj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_F_options_1
        '
        Me.lbl_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_1.Location = New System.Drawing.Point(0, 290)
        Me.lbl_F_options_1.Name = "lbl_F_options_1"
        Me.lbl_F_options_1.Size = New System.Drawing.Size(499, 26)
        Me.lbl_F_options_1.TabIndex = 40
        Me.lbl_F_options_1.Text = "x F4 - Odabir načina slanja    ESC - Izlaz"
        Me.lbl_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Odabir
        '
        Me.UltraButton_Odabir.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Odabir.Appearance = Appearance1
        Me.UltraButton_Odabir.Location = New System.Drawing.Point(7, 290)
        Me.UltraButton_Odabir.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UltraButton_Odabir.Name = "UltraButton_Odabir"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Odabir.PressedAppearance = Appearance2
        Me.UltraButton_Odabir.Size = New System.Drawing.Size(336, 72)
        Me.UltraButton_Odabir.TabIndex = 50
        Me.UltraButton_Odabir.Text = "xOdabir"
        Me.UltraButton_Odabir.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.ForeColor = System.Drawing.Color.White
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance3
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(348, 290)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance4
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(144, 72)
        Me.UltraButton_Cancel.TabIndex = 90
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'picbox
        '
        Me.picbox.Image = CType(resources.GetObject("picbox.Image"), System.Drawing.Image)
        Me.picbox.Location = New System.Drawing.Point(0, 0)
        Me.picbox.Name = "picbox"
        Me.picbox.Size = New System.Drawing.Size(499, 150)
        Me.picbox.TabIndex = 324
        Me.picbox.TabStop = False
        '
        'frm_Service_Pod_Rest_EMAIL_Sender_Slanje_Postavke
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(499, 370)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.lbl_stat1)
        Me.Controls.Add(Me.lbl_postavke_slanja)
        Me.Controls.Add(Me.lbl_stat2)
        Me.Controls.Add(Me.lbl_posiljatelj)
        Me.Controls.Add(Me.lbl_F_options_1)
        Me.Controls.Add(Me.UltraButton_Odabir)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.picbox)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Service_Pod_Rest_EMAIL_Sender_Slanje_Postavke"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Service_Pod_Rest_EMAIL_Sender_Slanje_Postavke"
        CType(Me.picbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_description As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1 As System.Windows.Forms.Label
    Friend WithEvents lbl_postavke_slanja As System.Windows.Forms.Label
    Friend WithEvents lbl_stat2 As System.Windows.Forms.Label
    Friend WithEvents lbl_posiljatelj As System.Windows.Forms.Label
    Friend WithEvents lbl_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Odabir As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents picbox As System.Windows.Forms.PictureBox
End Class
