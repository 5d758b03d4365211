<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Pub_PRINT_SELECT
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
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Pub_PRINT_SELECT))
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btn_email = New Infragistics.Win.Misc.UltraButton()
        Me.btn_print_pdf = New Infragistics.Win.Misc.UltraButton()
        Me.btn_print_pos = New Infragistics.Win.Misc.UltraButton()
        Me.btn_print_a4 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_print_excel = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.btn_exit = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'btn_email
        '
        Me.btn_email.AcceptsFocus = False
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.ForeColor = System.Drawing.Color.White
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance3.TextHAlignAsString = "Center"
        Me.btn_email.Appearance = Appearance3
        Me.btn_email.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_email.Location = New System.Drawing.Point(7, 365)
        Me.btn_email.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_email.Name = "btn_email"
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_email.PressedAppearance = Appearance5
        Me.btn_email.Size = New System.Drawing.Size(346, 60)
        Me.btn_email.TabIndex = 6
        Me.btn_email.Text = "x Šalji na E-mail"
        Me.btn_email.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_print_pdf
        '
        Me.btn_print_pdf.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance1.TextHAlignAsString = "Center"
        Me.btn_print_pdf.Appearance = Appearance1
        Me.btn_print_pdf.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_print_pdf.Location = New System.Drawing.Point(7, 237)
        Me.btn_print_pdf.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_print_pdf.Name = "btn_print_pdf"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_print_pdf.PressedAppearance = Appearance2
        Me.btn_print_pdf.Size = New System.Drawing.Size(346, 60)
        Me.btn_print_pdf.TabIndex = 4
        Me.btn_print_pdf.Text = "x PDF dokument"
        Me.btn_print_pdf.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_print_pos
        '
        Me.btn_print_pos.AcceptsFocus = False
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.ForeColor = System.Drawing.Color.White
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance4.TextHAlignAsString = "Center"
        Me.btn_print_pos.Appearance = Appearance4
        Me.btn_print_pos.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_print_pos.Location = New System.Drawing.Point(7, 109)
        Me.btn_print_pos.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_print_pos.Name = "btn_print_pos"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_print_pos.PressedAppearance = Appearance6
        Me.btn_print_pos.Size = New System.Drawing.Size(346, 60)
        Me.btn_print_pos.TabIndex = 2
        Me.btn_print_pos.Text = "x Ispis na POS pisac"
        Me.btn_print_pos.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_print_a4
        '
        Me.btn_print_a4.AcceptsFocus = False
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.ForeColor = System.Drawing.Color.White
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance11.TextHAlignAsString = "Center"
        Me.btn_print_a4.Appearance = Appearance11
        Me.btn_print_a4.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_print_a4.Location = New System.Drawing.Point(7, 173)
        Me.btn_print_a4.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_print_a4.Name = "btn_print_a4"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_print_a4.PressedAppearance = Appearance8
        Me.btn_print_a4.Size = New System.Drawing.Size(346, 60)
        Me.btn_print_a4.TabIndex = 3
        Me.btn_print_a4.Text = "x Ispis na A4 pisac"
        Me.btn_print_a4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_print_excel
        '
        Me.btn_print_excel.AcceptsFocus = False
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.ForeColor = System.Drawing.Color.White
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance9.TextHAlignAsString = "Center"
        Me.btn_print_excel.Appearance = Appearance9
        Me.btn_print_excel.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_print_excel.Location = New System.Drawing.Point(7, 301)
        Me.btn_print_excel.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_print_excel.Name = "btn_print_excel"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_print_excel.PressedAppearance = Appearance10
        Me.btn_print_excel.Size = New System.Drawing.Size(346, 60)
        Me.btn_print_excel.TabIndex = 5
        Me.btn_print_excel.Text = "x Excel dokument"
        Me.btn_print_excel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_description
        '
        Me.lbl_description.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_description.Location = New System.Drawing.Point(3, 54)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.Size = New System.Drawing.Size(351, 50)
        Me.lbl_description.TabIndex = 1
        Me.lbl_description.Text = "x Blue POS pruza mogucnost ispisa odabranog izvjestaja na razlicite medije."
        Me.lbl_description.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_main
        '
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(3, 3)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(351, 50)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x ODABIR ISPISA"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_exit
        '
        Me.btn_exit.AcceptsFocus = False
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.ForeColor = System.Drawing.Color.White
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_exit.Appearance = Appearance7
        Me.btn_exit.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_exit.Location = New System.Drawing.Point(7, 429)
        Me.btn_exit.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_exit.Name = "btn_exit"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_exit.PressedAppearance = Appearance12
        Me.btn_exit.Size = New System.Drawing.Size(346, 60)
        Me.btn_exit.TabIndex = 7
        Me.btn_exit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Pub_PRINT_SELECT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(359, 495)
        Me.Controls.Add(Me.btn_email)
        Me.Controls.Add(Me.btn_print_pdf)
        Me.Controls.Add(Me.btn_print_pos)
        Me.Controls.Add(Me.btn_print_a4)
        Me.Controls.Add(Me.btn_print_excel)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.btn_exit)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Pub_PRINT_SELECT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Pub_PRINT_SELECT"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btn_email As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_print_pdf As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_print_pos As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_print_a4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_print_excel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_description As System.Windows.Forms.Label
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents btn_exit As Infragistics.Win.Misc.UltraButton
End Class
