<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Djelatnik_OPCIJE_STAVKA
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
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Djelatnik_OPCIJE_STAVKA))
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btn_Option_POPUST_NA_STAVKU = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_NAPOMENA_ZA_STAVKU = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_CIJENA_STAVKE = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_EXIT = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_KOLICINA_SA_VAGE = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'btn_Option_POPUST_NA_STAVKU
        '
        Me.btn_Option_POPUST_NA_STAVKU.AcceptsFocus = False
        Me.btn_Option_POPUST_NA_STAVKU.AccessibleDescription = ""
        Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance57.Image = CType(resources.GetObject("Appearance39.Image"), Object)
        Me.btn_Option_POPUST_NA_STAVKU.Appearance = Appearance57
        Me.btn_Option_POPUST_NA_STAVKU.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_POPUST_NA_STAVKU.Location = New System.Drawing.Point(10, 90)
        Me.btn_Option_POPUST_NA_STAVKU.Name = "btn_Option_POPUST_NA_STAVKU"
        Appearance58.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_POPUST_NA_STAVKU.PressedAppearance = Appearance58
        Me.btn_Option_POPUST_NA_STAVKU.Size = New System.Drawing.Size(356, 74)
        Me.btn_Option_POPUST_NA_STAVKU.TabIndex = 1
        Me.btn_Option_POPUST_NA_STAVKU.Text = "X Popust na stavku"
        Me.btn_Option_POPUST_NA_STAVKU.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_NAPOMENA_ZA_STAVKU
        '
        Me.btn_Option_NAPOMENA_ZA_STAVKU.AcceptsFocus = False
        Me.btn_Option_NAPOMENA_ZA_STAVKU.AccessibleDescription = ""
        Appearance59.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance59.Image = CType(resources.GetObject("Appearance107.Image"), Object)
        Me.btn_Option_NAPOMENA_ZA_STAVKU.Appearance = Appearance59
        Me.btn_Option_NAPOMENA_ZA_STAVKU.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_NAPOMENA_ZA_STAVKU.Location = New System.Drawing.Point(10, 10)
        Me.btn_Option_NAPOMENA_ZA_STAVKU.Name = "btn_Option_NAPOMENA_ZA_STAVKU"
        Appearance60.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_NAPOMENA_ZA_STAVKU.PressedAppearance = Appearance60
        Me.btn_Option_NAPOMENA_ZA_STAVKU.Size = New System.Drawing.Size(356, 74)
        Me.btn_Option_NAPOMENA_ZA_STAVKU.TabIndex = 0
        Me.btn_Option_NAPOMENA_ZA_STAVKU.Text = "X Napomena za stavku"
        Me.btn_Option_NAPOMENA_ZA_STAVKU.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_CIJENA_STAVKE
        '
        Me.btn_Option_CIJENA_STAVKE.AcceptsFocus = False
        Me.btn_Option_CIJENA_STAVKE.AccessibleDescription = ""
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance61.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Me.btn_Option_CIJENA_STAVKE.Appearance = Appearance61
        Me.btn_Option_CIJENA_STAVKE.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_CIJENA_STAVKE.Location = New System.Drawing.Point(10, 170)
        Me.btn_Option_CIJENA_STAVKE.Name = "btn_Option_CIJENA_STAVKE"
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_CIJENA_STAVKE.PressedAppearance = Appearance62
        Me.btn_Option_CIJENA_STAVKE.Size = New System.Drawing.Size(356, 74)
        Me.btn_Option_CIJENA_STAVKE.TabIndex = 2
        Me.btn_Option_CIJENA_STAVKE.Text = "X Cijena stavke"
        Me.btn_Option_CIJENA_STAVKE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_EXIT
        '
        Me.btn_Option_EXIT.AcceptsFocus = False
        Appearance63.BackColor = System.Drawing.Color.SteelBlue
        Appearance63.BackColor2 = System.Drawing.Color.Black
        Appearance63.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance63.FontData.BoldAsString = "True"
        Appearance63.ForeColor = System.Drawing.Color.White
        Appearance63.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance63.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance63.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_Option_EXIT.Appearance = Appearance63
        Me.btn_Option_EXIT.BackColorInternal = System.Drawing.Color.Gray
        Me.btn_Option_EXIT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_Option_EXIT.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_EXIT.Location = New System.Drawing.Point(10, 330)
        Me.btn_Option_EXIT.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_Option_EXIT.Name = "btn_Option_EXIT"
        Appearance64.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_Option_EXIT.PressedAppearance = Appearance64
        Me.btn_Option_EXIT.Size = New System.Drawing.Size(356, 74)
        Me.btn_Option_EXIT.TabIndex = 4
        Me.btn_Option_EXIT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_KOLICINA_SA_VAGE
        '
        Me.btn_Option_KOLICINA_SA_VAGE.AcceptsFocus = False
        Me.btn_Option_KOLICINA_SA_VAGE.AccessibleDescription = ""
        Appearance65.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance65.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Me.btn_Option_KOLICINA_SA_VAGE.Appearance = Appearance65
        Me.btn_Option_KOLICINA_SA_VAGE.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_KOLICINA_SA_VAGE.Location = New System.Drawing.Point(10, 250)
        Me.btn_Option_KOLICINA_SA_VAGE.Name = "btn_Option_KOLICINA_SA_VAGE"
        Appearance66.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_KOLICINA_SA_VAGE.PressedAppearance = Appearance66
        Me.btn_Option_KOLICINA_SA_VAGE.Size = New System.Drawing.Size(356, 74)
        Me.btn_Option_KOLICINA_SA_VAGE.TabIndex = 3
        Me.btn_Option_KOLICINA_SA_VAGE.Text = "X Kolicina sa vage"
        Me.btn_Option_KOLICINA_SA_VAGE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Djelatnik_OPCIJE_STAVKA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(375, 415)
        Me.Controls.Add(Me.btn_Option_EXIT)
        Me.Controls.Add(Me.btn_Option_POPUST_NA_STAVKU)
        Me.Controls.Add(Me.btn_Option_NAPOMENA_ZA_STAVKU)
        Me.Controls.Add(Me.btn_Option_CIJENA_STAVKE)
        Me.Controls.Add(Me.btn_Option_KOLICINA_SA_VAGE)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Djelatnik_OPCIJE_STAVKA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Djelatnik_OPCIJE_STAVKA"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Option_POPUST_NA_STAVKU As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_NAPOMENA_ZA_STAVKU As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_CIJENA_STAVKE As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_EXIT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_KOLICINA_SA_VAGE As Infragistics.Win.Misc.UltraButton
End Class
