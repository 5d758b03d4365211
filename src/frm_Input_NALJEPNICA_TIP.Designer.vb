<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Input_NALJEPNICA_TIP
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
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Input_NALJEPNICA_TIP))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraButton_TIP_1 = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_headline = New System.Windows.Forms.Label()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_TIP_2 = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_TIP_3 = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_TIP_4 = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'UltraButton_TIP_1
        '
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.TextHAlignAsString = "Left"
        Me.UltraButton_TIP_1.Appearance = Appearance7
        Me.UltraButton_TIP_1.ImageSize = New System.Drawing.Size(200, 100)
        Me.UltraButton_TIP_1.Location = New System.Drawing.Point(5, 73)
        Me.UltraButton_TIP_1.Name = "UltraButton_TIP_1"
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_TIP_1.PressedAppearance = Appearance1
        Me.UltraButton_TIP_1.Size = New System.Drawing.Size(270, 130)
        Me.UltraButton_TIP_1.TabIndex = 1
        Me.UltraButton_TIP_1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_headline
        '
        Me.lbl_headline.AutoEllipsis = True
        Me.lbl_headline.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_headline.Location = New System.Drawing.Point(0, 0)
        Me.lbl_headline.Name = "lbl_headline"
        Me.lbl_headline.Size = New System.Drawing.Size(275, 70)
        Me.lbl_headline.TabIndex = 0
        Me.lbl_headline.Text = "x ODABERITE TIP NALJEPNICE ZA ISPIS"
        Me.lbl_headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.ForeColor = System.Drawing.Color.White
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance5
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(5, 617)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.UltraButton_Cancel.PressedAppearance = Appearance2
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(270, 72)
        Me.UltraButton_Cancel.TabIndex = 5
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_TIP_2
        '
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.TextHAlignAsString = "Left"
        Me.UltraButton_TIP_2.Appearance = Appearance9
        Me.UltraButton_TIP_2.ImageSize = New System.Drawing.Size(200, 100)
        Me.UltraButton_TIP_2.Location = New System.Drawing.Point(5, 209)
        Me.UltraButton_TIP_2.Name = "UltraButton_TIP_2"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_TIP_2.PressedAppearance = Appearance4
        Me.UltraButton_TIP_2.Size = New System.Drawing.Size(270, 130)
        Me.UltraButton_TIP_2.TabIndex = 2
        Me.UltraButton_TIP_2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_TIP_3
        '
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.TextHAlignAsString = "Left"
        Me.UltraButton_TIP_3.Appearance = Appearance11
        Me.UltraButton_TIP_3.ImageSize = New System.Drawing.Size(200, 100)
        Me.UltraButton_TIP_3.Location = New System.Drawing.Point(5, 345)
        Me.UltraButton_TIP_3.Name = "UltraButton_TIP_3"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_TIP_3.PressedAppearance = Appearance6
        Me.UltraButton_TIP_3.Size = New System.Drawing.Size(270, 130)
        Me.UltraButton_TIP_3.TabIndex = 3
        Me.UltraButton_TIP_3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_TIP_4
        '
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.TextHAlignAsString = "Left"
        Me.UltraButton_TIP_4.Appearance = Appearance3
        Me.UltraButton_TIP_4.ImageSize = New System.Drawing.Size(200, 100)
        Me.UltraButton_TIP_4.Location = New System.Drawing.Point(5, 481)
        Me.UltraButton_TIP_4.Name = "UltraButton_TIP_4"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_TIP_4.PressedAppearance = Appearance8
        Me.UltraButton_TIP_4.Size = New System.Drawing.Size(270, 130)
        Me.UltraButton_TIP_4.TabIndex = 4
        Me.UltraButton_TIP_4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Input_NALJEPNICA_TIP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(282, 694)
        Me.Controls.Add(Me.UltraButton_TIP_4)
        Me.Controls.Add(Me.UltraButton_TIP_3)
        Me.Controls.Add(Me.UltraButton_TIP_2)
        Me.Controls.Add(Me.UltraButton_TIP_1)
        Me.Controls.Add(Me.lbl_headline)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Input_NALJEPNICA_TIP"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Input_NALJEPNICA_TIP"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraButton_TIP_1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_headline As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_TIP_2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_TIP_3 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_TIP_4 As Infragistics.Win.Misc.UltraButton
End Class
