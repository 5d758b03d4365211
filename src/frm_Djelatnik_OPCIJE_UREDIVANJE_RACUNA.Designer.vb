<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Djelatnik_OPCIJE_UREDIVANJE_RACUNA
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
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Djelatnik_OPCIJE_UREDIVANJE_RACUNA))
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btn_Option_SLANJE_ERACUN = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_IZMJENA_PLACANJA = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_STORNIRANJE = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_UCITAVANJE_STORNO_RACUNA = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_EXIT = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'btn_Option_SLANJE_ERACUN
        '
        Me.btn_Option_SLANJE_ERACUN.AcceptsFocus = False
        Me.btn_Option_SLANJE_ERACUN.AccessibleDescription = ""
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Me.btn_Option_SLANJE_ERACUN.Appearance = Appearance13
        Me.btn_Option_SLANJE_ERACUN.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_SLANJE_ERACUN.Location = New System.Drawing.Point(10, 150)
        Me.btn_Option_SLANJE_ERACUN.Name = "btn_Option_SLANJE_ERACUN"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_SLANJE_ERACUN.PressedAppearance = Appearance14
        Me.btn_Option_SLANJE_ERACUN.Size = New System.Drawing.Size(356, 64)
        Me.btn_Option_SLANJE_ERACUN.TabIndex = 2
        Me.btn_Option_SLANJE_ERACUN.Text = "X Slanje E-Računa"
        Me.btn_Option_SLANJE_ERACUN.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_IZMJENA_PLACANJA
        '
        Me.btn_Option_IZMJENA_PLACANJA.AcceptsFocus = False
        Me.btn_Option_IZMJENA_PLACANJA.AccessibleDescription = ""
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Me.btn_Option_IZMJENA_PLACANJA.Appearance = Appearance9
        Me.btn_Option_IZMJENA_PLACANJA.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_IZMJENA_PLACANJA.Location = New System.Drawing.Point(10, 80)
        Me.btn_Option_IZMJENA_PLACANJA.Name = "btn_Option_IZMJENA_PLACANJA"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_IZMJENA_PLACANJA.PressedAppearance = Appearance10
        Me.btn_Option_IZMJENA_PLACANJA.Size = New System.Drawing.Size(356, 64)
        Me.btn_Option_IZMJENA_PLACANJA.TabIndex = 1
        Me.btn_Option_IZMJENA_PLACANJA.Text = "X Izmjena vrste plaćanja"
        Me.btn_Option_IZMJENA_PLACANJA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_STORNIRANJE
        '
        Me.btn_Option_STORNIRANJE.AcceptsFocus = False
        Me.btn_Option_STORNIRANJE.AccessibleDescription = ""
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Me.btn_Option_STORNIRANJE.Appearance = Appearance11
        Me.btn_Option_STORNIRANJE.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_STORNIRANJE.Location = New System.Drawing.Point(10, 10)
        Me.btn_Option_STORNIRANJE.Name = "btn_Option_STORNIRANJE"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_STORNIRANJE.PressedAppearance = Appearance12
        Me.btn_Option_STORNIRANJE.Size = New System.Drawing.Size(356, 64)
        Me.btn_Option_STORNIRANJE.TabIndex = 0
        Me.btn_Option_STORNIRANJE.Text = "X Storniranje računa"
        Me.btn_Option_STORNIRANJE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_UCITAVANJE_STORNO_RACUNA
        '
        Me.btn_Option_UCITAVANJE_STORNO_RACUNA.AcceptsFocus = False
        Me.btn_Option_UCITAVANJE_STORNO_RACUNA.AccessibleDescription = ""
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Me.btn_Option_UCITAVANJE_STORNO_RACUNA.Appearance = Appearance1
        Me.btn_Option_UCITAVANJE_STORNO_RACUNA.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_UCITAVANJE_STORNO_RACUNA.Location = New System.Drawing.Point(10, 220)
        Me.btn_Option_UCITAVANJE_STORNO_RACUNA.Name = "btn_Option_UCITAVANJE_STORNO_RACUNA"
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_UCITAVANJE_STORNO_RACUNA.PressedAppearance = Appearance27
        Me.btn_Option_UCITAVANJE_STORNO_RACUNA.Size = New System.Drawing.Size(356, 64)
        Me.btn_Option_UCITAVANJE_STORNO_RACUNA.TabIndex = 3
        Me.btn_Option_UCITAVANJE_STORNO_RACUNA.Text = "X Ucitavanje storno racuna"
        Me.btn_Option_UCITAVANJE_STORNO_RACUNA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_EXIT
        '
        Me.btn_Option_EXIT.AcceptsFocus = False
        Appearance2.BackColor = System.Drawing.Color.SteelBlue
        Appearance2.BackColor2 = System.Drawing.Color.Black
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.ForeColor = System.Drawing.Color.White
        Appearance2.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_Option_EXIT.Appearance = Appearance2
        Me.btn_Option_EXIT.BackColorInternal = System.Drawing.Color.Gray
        Me.btn_Option_EXIT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_Option_EXIT.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_EXIT.Location = New System.Drawing.Point(10, 290)
        Me.btn_Option_EXIT.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_Option_EXIT.Name = "btn_Option_EXIT"
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_Option_EXIT.PressedAppearance = Appearance3
        Me.btn_Option_EXIT.Size = New System.Drawing.Size(356, 64)
        Me.btn_Option_EXIT.TabIndex = 4
        Me.btn_Option_EXIT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Djelatnik_OPCIJE_UREDIVANJE_RACUNA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(375, 364)
        Me.Controls.Add(Me.btn_Option_SLANJE_ERACUN)
        Me.Controls.Add(Me.btn_Option_IZMJENA_PLACANJA)
        Me.Controls.Add(Me.btn_Option_STORNIRANJE)
        Me.Controls.Add(Me.btn_Option_UCITAVANJE_STORNO_RACUNA)
        Me.Controls.Add(Me.btn_Option_EXIT)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Djelatnik_OPCIJE_UREDIVANJE_RACUNA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Djelatnik_OPCIJE_UREDIVANJE_RACUNA"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Option_SLANJE_ERACUN As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_IZMJENA_PLACANJA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_STORNIRANJE As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_UCITAVANJE_STORNO_RACUNA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_EXIT As Infragistics.Win.Misc.UltraButton
End Class
